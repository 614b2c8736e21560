' Lists the configured villages from the INI file in a Telerik grid, saves edits back to the INI
' and builds each village's yearly database, then opens one village and checks its license. A save
' runs SaveValidate, then Save_GridDet, then sets up each row's folder and file and upgrades its
' Tbl_Vill table. Opening a row goes through ProceedEntry, which copies the row into shared
' globals. It then starts BG1, whose completion handler connects to the database, patches the
' schema and runs CheckLicense before handing over to FrmMain. CheckLicense shares the one remote
' client built in the constructor with the four license-server helpers, all keyed by the
' activation code in sMac_ID.
Option Compare Text

Imports lanbeTra
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces

Public Class frmConfig
    ''' <summary>
    ''' Set by CheckLicense from Check_Registered. It decides whether a validated key is merged with
    ''' Update_License_Info or written with Save_License_Info, and whether an unlicensed machine is
    ''' registered at all. It is only refreshed when the internet check passes.
    ''' </summary>
    Dim blnCheckRegistered As Boolean = False
    ''' <summary>
    ''' Built once by CheckFireDB. Each remote helper tests it for Nothing and quietly does nothing
    ''' when it is missing.
    ''' </summary>
    Dim client As IFirebaseClient
    ''' <summary>
    ''' Created on the first formatting event and then shared by both formatting handlers, so the
    ''' font is built once per form instance.
    ''' </summary>
    Dim diamondFont As Font = Nothing
    ''' <summary>
    ''' Connection settings for the remote license store. Every path that the helpers below read or
    ''' write is relative to this base path.
    ''' </summary>
    Dim fireConfig As New FireSharp.Config.FirebaseConfig With {
     .AuthSecret = "YOUR_FIREBASE_AUTH_SECRET",
         .BasePath = "https://license-server.example/"
}

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. The remote client is built here,
    ''' so it exists before a row can be opened and CheckLicense can use it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        pnlStrip.BackColor = softBackColor
        ' The title label is hidden while blnConfig is set, which is the state that Save_GridDet
        ' clears once a configuration is saved.
        lblTitle.Visible = Not blnConfig
        CheckFireDB()
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal. For example,
    ''' it's becomes it''s. Every string spliced into the SQL below goes through it.
    ''' </summary>
    Private Function SqlQ(ByVal sVal As String) As String
        Return Replace(sVal, "'", "''")
    End Function

    ''' <summary>
    ''' Reads the node LicenseInfo/&lt;Fasli&gt;/&lt;id&gt;. A missing node comes back as the
    ''' literal body text null, so any other non-empty body counts as registered. It returns False
    ''' on a blank id, when there is no client, or after an exception that it reports.
    ''' </summary>
    Private Function Check_Registered(ByVal strMacID As String) As Boolean
        Dim blnRes As Boolean = False

        If String.IsNullOrEmpty(strMacID.Trim) Then Return blnRes

        Try
            If client IsNot Nothing Then
                Dim sRes As FireSharp.Response.FirebaseResponse
                sRes = client.Get("LicenseInfo/" & Fasli & "/" & strMacID)
                Dim resData As String
                resData = sRes.Body
                ' The empty Then branch leaves blnRes False for a missing node.
                If resData = "null" OrElse String.IsNullOrEmpty(resData) Then
                Else
                    blnRes = True
                End If
            End If

        Catch ex As Exception

            MsgErr(ex.Message)

        End Try
        Return blnRes
    End Function


    ''' <summary>
    ''' Reads only the uBlocked child of the same node that Check_Registered reads. A blank id, a
    ''' missing child, no client or an error all give False, which CheckLicense treats as not
    ''' blocked.
    ''' </summary>
    Private Function Check_User_Blocked(ByVal strMacID As String) As Boolean

        Dim blnRes As Boolean = False

        If String.IsNullOrEmpty(strMacID.Trim) Then Return blnRes

        Try
            If client IsNot Nothing Then
                Dim sRes As FireSharp.Response.FirebaseResponse
                sRes = client.Get("LicenseInfo/" & Fasli & "/" & strMacID & "/uBlocked")
                Dim resData As String
                resData = sRes.Body
                If resData = "null" OrElse String.IsNullOrEmpty(resData) Then
                Else
                    ' Only a "1" found after the first character counts. A quoted body such as "1"
                    ' puts the digit at index 1, so the result is True.
                    blnRes = (resData.IndexOf("1") > 0)
                End If
            End If

        Catch ex As Exception
            MsgErr(ex.Message)

        End Try

        Return blnRes

    End Function

    ''' <summary>
    ''' Overwrites the whole remote node for this activation code with Set, using trimmed fields. It
    ''' does nothing in debug mode, when offline, or for a blank id. The node path uses the shared
    ''' Fasli, while the record's fasli field takes the sFasli argument; CheckLicense passes Fasli
    ''' for both.
    ''' </summary>
    Private Sub Save_License_Info(ByVal sMacID As String, ByVal sFasli As String, ByVal sUser As String,
                                  ByVal seMail As String, ByVal sLic As String, ByVal sDist As String,
                                  ByVal sTaluk As String, ByVal sVillName As String, ByVal sVillCode As String, ByVal sVillNo As String)

        If String.IsNullOrEmpty(sMacID.Trim) Then Exit Sub

        If blnDebug Then Exit Sub
        If Not IsInternetOn() Then Exit Sub
        Try

            If client IsNot Nothing Then
                Dim dtL As LicInfo
                dtL = New LicInfo
                dtL.fasli = sFasli.Trim
                dtL.userName = sUser.Trim
                dtL.eMail = seMail.Trim
                dtL.licKey = sLic.Trim
                dtL.uDistrict = sDist.Trim
                dtL.uTaluk = sTaluk.Trim
                dtL.uVillage = sVillName.Trim
                dtL.uVillcode = sVillCode.Trim
                dtL.uVillno = sVillNo.Trim

                ' The response is not inspected, so a rejected write passes silently unless an
                ' exception is raised.
                Dim setter As FireSharp.Response.SetResponse = client.Set(Of LicInfo)("LicenseInfo/" & Fasli & "/" & sMacID, dtL)
            End If
        Catch ex As Exception

            MsgErr(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Takes the same arguments and makes the same guards as Save_License_Info, but writes with
    ''' Update. Update sends a patch, so child values of the node that are not in the LicInfo record
    ''' are left in place. CheckLicense calls it only for machines already found registered.
    ''' </summary>
    Private Sub Update_License_Info(ByVal sMacID As String, ByVal sFasli As String, ByVal sUser As String,
                                  ByVal seMail As String, ByVal sLic As String, ByVal sDist As String,
                                  ByVal sTaluk As String, ByVal sVillName As String, ByVal sVillCode As String, ByVal sVillNo As String)

        If String.IsNullOrEmpty(sMacID.Trim) Then Exit Sub
        If blnDebug Then Exit Sub
        If Not IsInternetOn() Then Exit Sub

        Try

            If client IsNot Nothing Then
                Dim dtL As LicInfo
                dtL = New LicInfo
                dtL.fasli = sFasli.Trim
                dtL.userName = sUser.Trim
                dtL.eMail = seMail.Trim
                dtL.licKey = sLic.Trim
                dtL.uDistrict = sDist.Trim
                dtL.uTaluk = sTaluk.Trim
                dtL.uVillage = sVillName.Trim
                dtL.uVillcode = sVillCode.Trim
                dtL.uVillno = sVillNo.Trim

                Dim setter As FirebaseResponse = client.Update(Of LicInfo)("LicenseInfo/" & Fasli & "/" & sMacID, dtL)
            End If
        Catch ex As Exception

            MsgErr(ex.Message)

        End Try

    End Sub

    Private Sub Save_My_DB_Server()

    End Sub

    ''' <summary>
    ''' Builds the remote client from fireConfig. The status text is set and then cleared straight
    ''' away. If construction throws, the error is shown and client stays Nothing, which turns every
    ''' remote helper into a no-op.
    ''' </summary>
    Private Sub CheckFireDB()
        Try
            client = New FireSharp.FirebaseClient(fireConfig)

            If client IsNot Nothing Then StatusMsg("Checking License Server ...")

        Catch ex As Exception
            MsgErr("CheckFireDB" & vbCrLf & ex.Message)
        End Try
        StatusMsg("")
    End Sub

    ''' <summary>
    ''' Disposes the form as soon as it closes, releasing its controls.
    ''' </summary>
    Private Sub frmDet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Hides the login and working forms and sizes the grid to the village count. It then fills one
    ''' row from each pipe-delimited VillN entry in the Village section.
    ''' </summary>
    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sVillDet As String = ""
        Dim iVill As Integer = 1
        frmLogin.Hide()
        frmWorkingOn.Hide()
        Try
            ' The count defaults to 1. Val gives 0 for non-numeric text, and in that case the loop
            ' below does not run.
            iVill = Val(cIni.IniRead(sINI, "Village", "Nos", 1))

            txtFasli.Text = Fasli

            ClearGrid(grdDet, iVill)

            Dim iTotNonVAO As Integer = 0
            ' Each entry is read as code|name|taluk|district|display name|display taluk|display
            ' district|villNo|flag. These go to cells 0,1,3,4,5,6,7,2,9 in that order, and cell 8
            ' gets a second copy of the code. Entries with fewer than seven fields throw; the
            ' Catch reports this and stops loading the remaining rows.
            For j = 1 To iVill
                sVillDet = Trim(cIni.IniRead(sINI, "Village", "Vill" & j, ""))
                If Not sVillDet = "" Then
                    Dim vData() As String = Split(sVillDet, "|")
                    If vData.Length > 0 Then
                        ' The counter never goes down. Once a second entry with code 999 has been
                        ' read, that row and every later row are left empty in the grid.
                        If Val(Trim(vData(0))) = 999 Then
                            iTotNonVAO += 1
                        End If

                        If iTotNonVAO <= 1 Then

                            grdDet.Rows(j - 1).Cells(0).Value = Trim(vData(0))
                            grdDet.Rows(j - 1).Cells(1).Value = Trim(vData(1))
                            grdDet.Rows(j - 1).Cells(3).Value = Trim(vData(2))
                            grdDet.Rows(j - 1).Cells(4).Value = Trim(vData(3))
                            grdDet.Rows(j - 1).Cells(5).Value = Trim(vData(4))
                            grdDet.Rows(j - 1).Cells(6).Value = Trim(vData(5))
                            grdDet.Rows(j - 1).Cells(7).Value = Trim(vData(6))
                            ' Cell 8 keeps the code as it was loaded. btnSave compares it with
                            ' cell 0 to find a village whose code was edited, so it can rename
                            ' that village's folder.
                            grdDet.Rows(j - 1).Cells(8).Value = Trim(vData(0))
                            If vData.Length > 7 Then
                                ' A missing, non-numeric or non-positive village number is shown
                                ' as 0. For example, -3, an empty value or an absent field all
                                ' give 0. The flag in cell 9 is treated the same way.
                                grdDet.Rows(j - 1).Cells(2).Value = IIf(Val(vData(7)) <= 0, 0, Val(vData(7)))
                            Else
                                grdDet.Rows(j - 1).Cells(2).Value = 0
                            End If

                            If vData.Length > 8 Then
                                grdDet.Rows(j - 1).Cells(9).Value = IIf(Val(vData(8)) <= 0, 0, Val(vData(8)))
                            Else
                                grdDet.Rows(j - 1).Cells(9).Value = 0
                            End If
                        End If

                    Else
                        MsgBox("Villages not Configured Properly !", MsgBoxStyle.Critical, cGen.AppName)
                    End If
                End If
            Next

        Catch ex As Exception
            Msg(ex.Message)
        End Try

        ' Only in configuration mode, when Save is visible, is the process bitness added to the
        ' title.
        If btnSave.Visible Then
            Me.Text &= IIf(blnIsApp64Bit, " - 64Bit", " - 32Bit")
        Else


        End If

        ' The login form was hidden at the start of Load and is closed only once the grid is
        ' filled.
        frmLogin.Close()
    End Sub

    Private Sub LoadDetails()

    End Sub

    ''' <summary>
    ''' Requires every visible cell in every row to be non-empty, and each code-name-number
    ''' combination to appear only once. At the first failure it selects the row, focuses the grid
    ''' and returns the default False. For example, two rows 101/Alpha/0 collide, while 101/Alpha/1
    ''' and 101/Alpha/2 do not.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        Dim blnRes As Boolean
        Dim sVillData As String = ""
        Dim vRC As Integer = 0
        Dim vList As New List(Of String)
        For i = 0 To grdDet.RowCount - 1
            For vc = 0 To grdDet.ColumnCount - 1
                ' Trim turns a Nothing cell into an empty string, so unfilled cells are caught
                ' here as well.
                sVillData = Trim(grdDet.Rows(i).Cells(vc).Value)
                If sVillData = "" Then
                    If grdDet.Columns(vc).IsVisible Then
                        Msg("Village Information Invalid !" & vbNewLine & "Please provide all the details to Proceed !")
                        grdDet.Rows(i).IsSelected = True
                        grdDet.Focus()
                        Exit Function
                    End If
                End If
            Next
            sVillData = Trim(grdDet.Rows(i).Cells(0).Value) & "-" &
                Trim(grdDet.Rows(i).Cells(1).Value) & "-" &
                Trim(grdDet.Rows(i).Cells(2).Value)
            ' The key joins code, name and village number with hyphens, so the same village may
            ' appear once per village number.
            If Not vList.Contains(sVillData) Then
                vList.Add(sVillData)
            Else
                Msg("Duplicate Entry Found !" & vbNewLine &
                    "Village Name : " & Trim(grdDet.Rows(i).Cells(1).Value))
                grdDet.Rows(i).IsSelected = True
                grdDet.Focus()
                Exit Function
            End If

        Next

        vList.Clear()

        blnRes = True
        Return blnRes
    End Function

    ''' <summary>
    ''' Rewrites the Village section with one pipe record per row, in the same field order that Load
    ''' reads. It then stores Nos and marks the database as configured. Clearing blnConfig lets
    ''' later double-clicks and Enter open a village.
    ''' </summary>
    Private Sub Save_GridDet()
        Dim vCnt As Integer = 0
        Dim sVillCode As String = ""
        Dim sVill As String = ""
        Dim sTaluk As String = ""
        Dim sDist As String = ""
        Dim sVillT As String = ""
        Dim sTalukT As String = ""
        Dim sDistT As String = ""
        Dim svilNo As String = ""
        Dim sCode As String = ""
        Dim sFolderCode As String = ""
        Dim sPreE As String = ""
        Dim sPreT As String = ""
        Dim sData As String = ""
        For x = 1 To grdDet.RowCount
            sVillCode = Trim(grdDet.Rows(x - 1).Cells(0).Value)
            ' PrefE is read but only PrefT is applied. Both come from an INI section named after
            ' the village code.
            sPreE = cIni.IniRead(sINI, sVillCode, "PrefE", "")
            sPreT = cIni.IniRead(sINI, sVillCode, "PrefT", "")
            sData = sVillCode & "|"
            sVill = Trim(grdDet.Rows(x - 1).Cells(1).Value)
            sData &= sVill & "|"
            sTaluk = Trim(grdDet.Rows(x - 1).Cells(3).Value)
            sData &= sTaluk & "|"
            sDist = Trim(grdDet.Rows(x - 1).Cells(4).Value)
            sData &= sDist & "|"
            sVillT = Trim(grdDet.Rows(x - 1).Cells(5).Value)
            ' The suffix is added only if the name does not already end with it, so saving again
            ' does not add it twice. For example, with PrefT -1, the name X becomes X-1 and stays
            ' X-1 on the next save. An empty PrefT changes nothing.
            If Not sVillT.EndsWith(sPreT) Then sVillT &= sPreT
            sData &= sVillT & "|"
            sTalukT = Trim(grdDet.Rows(x - 1).Cells(6).Value)
            sData &= sTalukT & "|"
            sDistT = Trim(grdDet.Rows(x - 1).Cells(7).Value)
            sData &= sDistT & "|"
            svilNo = Trim(grdDet.Rows(x - 1).Cells(2).Value)
            sData &= svilNo & "|"
            ' The flag cell is converted to a Boolean. A value of 0 or False writes 0, and any
            ' other number or True writes 1.
            sCode = IIf(Trim(grdDet.Rows(x - 1).Cells(9).Value), 1, 0)
            sData &= sCode
            sFolderCode = Trim(grdDet.Rows(x - 1).Cells(8).Value)
            ' The old section is removed only when the first row is written. This drops stale
            ' VillN keys left over from a longer list, and an empty grid leaves the section
            ' untouched.
            If x = 1 Then
                cIni.IniRemoveSection(sINI, "Village")
            End If
            cIni.IniSave(sINI, "Village", "Vill" & x, sData)
            vCnt += 1
        Next
        cIni.IniSave(sINI, "Village", "Nos", vCnt)
        cIni.IniSave(sINI, "DB", "Configured", "1")
        blnConfig = False
    End Sub

    ''' <summary>
    ''' Needs the bundled Data\Data.dat archive and a valid grid. Once the INI is saved, each row
    ''' gets its folder layout, a database file carried over from last year or extracted from the
    ''' archive, and an upgraded Tbl_Vill row. The first failed ExecuteQuery ends the save with the
    ''' form still open and no success message.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim FO As New clsFileOP

        Dim sSQL As String = ""
        Dim sVillCode As String = ""
        Dim sVill As String = ""
        Dim sTaluk As String = ""
        Dim sDist As String = ""
        Dim sVillT As String = ""
        Dim sTalukT As String = ""
        Dim sDistT As String = ""
        Dim svilNo As String = ""
        Dim sCode As String = ""
        Dim sFolderCode As String = ""
        Dim sPreE As String = ""
        Dim sPreT As String = ""
        Dim sData As String = ""
        Dim sDBFile As String = ""
        Dim sDBFileI As String = ""

        Dim sSrcDBFile As String = cGen.AppPath & "Data\Data.dat"
        Dim sNewPath As String = ""
        ' AddSlash makes sure the configured path ends in a backslash, so the folder and file
        ' names below can be appended directly.
        Dim sDBPath As String = cGen.AddSlash(cIni.IniRead(sINI, "DB", "Path", cGen.AppPath & "Data"), "\")

        If Not FO.FileIsExists(sSrcDBFile) Then
            Msg("Source Data not found !" & vbNewLine &
            "Try Reinstalling the Software !", True)
            Exit Sub
        End If

        If Not SaveValidate() Then Exit Sub

        ' The INI is written before any folder or database work. A later failure therefore leaves
        ' the new village list saved already.
        Save_GridDet()

        If Not FO.FolderIsExists(sDBPath) Then
            FO.CreateDirectory(sDBPath)
        End If

        For x = 1 To grdDet.RowCount

            sVillCode = Trim(grdDet.Rows(x - 1).Cells(0).Value)
            sPreE = cIni.IniRead(sINI, sVillCode, "PrefE", "")
            sPreT = cIni.IniRead(sINI, sVillCode, "PrefT", "")
            sData = sVillCode & "|"
            sVill = Trim(grdDet.Rows(x - 1).Cells(1).Value)
            sData &= sVill & "|"
            sTaluk = Trim(grdDet.Rows(x - 1).Cells(3).Value)
            sData &= sTaluk & "|"
            sDist = Trim(grdDet.Rows(x - 1).Cells(4).Value)
            sData &= sDist & "|"
            ' The three display-name cells are passed through Convert_Uni2Diamond_Font before they
            ' are stored in the Village, Taluk and District columns. The English texts go to the
            ' columns ending in E.
            sVillT = Convert_Uni2Diamond_Font(Trim(grdDet.Rows(x - 1).Cells(5).Value))
            If Not sVillT.EndsWith(sPreT) Then sVillT &= sPreT
            sData &= sVillT & "|"
            sTalukT = Convert_Uni2Diamond_Font(Trim(grdDet.Rows(x - 1).Cells(6).Value))
            sData &= sTalukT & "|"
            sDistT = Convert_Uni2Diamond_Font(Trim(grdDet.Rows(x - 1).Cells(7).Value))
            sData &= sDistT & "|"
            svilNo = Trim(grdDet.Rows(x - 1).Cells(2).Value)

            sData &= svilNo

            sCode = Trim(grdDet.Rows(x - 1).Cells(9).Value)
            sData &= sCode


            sFolderCode = Trim(grdDet.Rows(x - 1).Cells(8).Value)

            ' The taluk folder must exist before an older flat village folder can be moved inside
            ' it.
            If Not FO.FolderIsExists(sDBPath & sTaluk) Then
                FO.CreateDirectory(sDBPath & sTaluk)
            End If

            ' A row added in the grid has no loaded code in cell 8, so it falls back to its own
            ' code.
            If Trim(sFolderCode) = "" Then sFolderCode = sVillCode

            ' Moves a village folder from the older layout, <DB>\<code>, to <DB>\<taluk>\<code>,
            ' unless a folder already exists at the destination.
            If FO.FolderIsExists(sDBPath & sFolderCode) Then
                If Not FO.FolderIsExists(sDBPath & sTaluk & "\" & sFolderCode) Then
                    FO.FolderMove(sDBPath & sFolderCode, sDBPath & sTaluk & "\" & sFolderCode)
                End If

            End If
            Dim sTFolder As String = ""

            ' When the code was edited, the folder still named after the old code is renamed to
            ' the new code, but only if no folder by the new name exists. For example, cell 8 =
            ' 101 and cell 0 = 105 renames <DB>\T\101 to 105.
            If Not sFolderCode = sVillCode Then
                ''DB Folder Name Change

                sFolderCode = IIf(Trim(sFolderCode) = "", sVillCode, sFolderCode)

                If FO.FolderIsExists(sDBPath & sTaluk & "\" & sFolderCode) Then
                    If Not FO.FolderIsExists(sDBPath & sTaluk & "\" & sVillCode) Then
                        FO.RenameDirectory(sDBPath & sTaluk & "\" & sFolderCode, sVillCode)
                    End If
                End If

            Else
            End If

            ' For example, with DB path C:\App\Data\, taluk T, code 105, village number 2 and
            ' Fasli 1433, the file is C:\App\Data\T\105\2\1433_VillAccts.<sDBExt>. A village
            ' number of 0 or less drops the 2\ level.
            sDBFile = sDBPath & sTaluk & "\" & sVillCode & "\" & IIf(Val(svilNo) <= 0, "", Val(svilNo) & "\") & Fasli & "_VillAccts" & "." & sDBExt

            ' Last year's file, 1432_VillAccts in the example, is copied forward into this year's
            ' name when this year's file is missing. The village-number folder is tried first.
            sDBFileI = sDBPath & sTaluk & "\" & sVillCode & "\" & IIf(Val(svilNo) <= 0, "", Val(svilNo) & "\") & Val(Fasli) - 1 & "_VillAccts" & "." & sDBExt

            If FO.FileIsExists(sDBFileI) Then
                If Not FO.FileIsExists(sDBFile) Then
                    FO.CopyFile(sDBFileI, sDBFile)
                End If
            End If

            ' The second source is the village folder root from the older layout. It is used only
            ' when the first source did not already produce this year's file.
            sDBFileI = sDBPath & sTaluk & "\" & sVillCode & "\" & Val(Fasli) - 1 & "_VillAccts" & "." & sDBExt
            If FO.FileIsExists(sDBFileI) Then
                If Not FO.FileIsExists(sDBFile) Then
                    FO.CopyFile(sDBFileI, sDBFile)
                End If
            End If

            ' With no earlier year to copy, the archive is unpacked into the target folder and the
            ' DB.<sDBExt> file it contains is renamed to this year's file name.
            If FO.FileIsExists(sSrcDBFile) Then
                If Not FO.FileIsExists(sDBFile) Then
                    sNewPath = sDBPath & sTaluk & "\" & sVillCode & IIf(Val(svilNo) <= 0, "", "\" & Val(svilNo))
                    System.IO.Compression.ZipFile.ExtractToDirectory(sSrcDBFile, sNewPath)
                    sNewPath = sDBPath & sTaluk & "\" & sVillCode & IIf(Val(svilNo) <= 0, "", "\" & Val(svilNo)) & "\DB." & sDBExt
                    If FO.FileIsExists(sNewPath) Then
                        FO.RenameFile(sNewPath, Fasli & "_VillAccts" & "." & sDBExt)
                    End If
                End If
            End If

            ' The shared dbFile is assigned before DefConnectionString is called. The statements
            ' that follow run against CN.
            dbFile = sDBFile
            If FO.FileIsExists(sDBFile) Then
                DefConnectionString()

                ' These schema and default-value statements go through UpdateDB and their results
                ' are not checked. They run on every save whether or not the columns already
                ' exist. Columns are added first, then empty values are filled (VillNo 0,
                ' OnlineRec 1), then text columns are widened to 50.
                sSQL = "Alter Table Tbl_Vill Add Column PrefCode Text(15)"
                cDB.UpdateDB(sSQL, CN)

                sSQL = "Alter Table Tbl_Vill Add Column VillNo Byte "
                cDB.UpdateDB(sSQL, CN)

                sSQL = "Alter Table Tbl_Vill Add Column OnlineRec Byte"
                cDB.UpdateDB(sSQL, CN)

                sSQL = "Update Tbl_Vill Set VillNo = 0 Where VillNo IS NULL "
                cDB.UpdateDB(sSQL, CN)

                sSQL = "Update Tbl_Vill Set OnlineRec = 1 Where OnlineRec IS NULL "
                cDB.UpdateDB(sSQL, CN)

                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column Village Text(50)", CN)
                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column Taluk Text(50)", CN)
                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column District Text(50)", CN)
                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column VillageE Text(50)", CN)
                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column TalukE Text(50)", CN)
                cDB.UpdateDB("Alter Table Tbl_Vill Alter Column DistrictE Text(50)", CN)

                ' There is no Where clause, so every row in the table takes the form's Fasli and
                ' this grid row's code.
                sSQL = "Update Tbl_Vill Set Fasli = '" & SqlQ(Trim(txtFasli.Text)) & "', VillCode = '" & SqlQ(sVillCode) & "' "
                cDB.UpdateDB(sSQL, CN)

                ' Rows still at VillNo 0 take this grid row's number. A single row from a template
                ' or a copied file becomes, for example, VillNo 2.
                sSQL = "Update Tbl_Vill Set VillNo = " & Val(svilNo) & " Where VillNo = 0"
                cDB.UpdateDB(sSQL, CN)

                ' VIdx for a cloned row is the number of rows already stored for this code plus
                ' one. For example, two existing rows give 3.
                Dim vIdx As Integer = cDB.RecordCount("Select * from Tbl_Vill Where VillCode = '" & SqlQ(sVillCode) & "'", CN)
                vIdx += 1

                ' An existing row for this code and number only has its names refreshed. Otherwise
                ' the lowest-numbered row with VillNo 0 or 1 is cloned with the new number, the
                ' new VIdx and a blank LicenseCode. Its license dates and counters are copied as
                ' they are.
                If cDB.RecFound("Select * from Tbl_Vill Where VillCode = '" & SqlQ(sVillCode) & "' and VillNo = " & Val(svilNo), CN) Then
                    sSQL = "Update Tbl_Vill Set Village = '" & SqlQ(sVillT) & "', " &
                        "VillageE = '" & SqlQ(sVill) & "', " &
                        "Taluk = '" & SqlQ(sTalukT) & "', " &
                        "TalukE = '" & SqlQ(sTaluk) & "', " &
                        "District = '" & SqlQ(sDistT) & "', " &
                        "DistrictE = '" & SqlQ(sDist) & "' " &
                        "Where VillNo = " & Val(svilNo) & " and VillCode = '" & SqlQ(sVillCode) & "' "
                Else
                    sSQL = "Insert into Tbl_Vill " &
                        "Select Top 1 " & Val(svilNo) & " as VillNo," & vIdx & " as VIdx," &
                        "VillCode,Village,VillageE,Taluk,TalukE,District,DistrictE,Fasli,Active," &
                        "'' as LicenseCode,LicenseExpired,OpenCount,LicenseFrom,LicenseTo,PrefCode,OnlineRec from Tbl_Vill " &
                        "Where VillCode = '" & SqlQ(sVillCode) & "' and VillNo <= 1 " &
                        "Order by VillNo"

                End If

                ' A failed statement ends the whole save. Later rows are not processed and the
                ' form stays open.
                If Not cDB.ExecuteQuery(sSQL, CN) Then
                    Exit Sub
                End If

            End If

        Next

        Msg("Database Configured Successfully !")

        Me.Close()
    End Sub

    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click

    End Sub

    ''' <summary>
    ''' Opening a village by double-click is blocked while the form is in configuration mode.
    ''' </summary>
    Private Sub grdDet_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellDoubleClick
        If grdDet.CurrentRow.Index < 0 Then Exit Sub
        If blnConfig Then Exit Sub
        ProceedEntry()
    End Sub

    ''' <summary>
    ''' Copies the current row into the shared globals that BG1 and CheckLicense read. The cells
    ''' used are: 0 code, 2 number (clamped to 0 or more), 1 English name, 5 display name, 6 and 3
    ''' taluk, 7 district, and 9 for FullVer. The form then hides, the working form appears, and the
    ''' rest continues in BG1's handlers. RunWorkerAsync throws while the worker is still busy, and
    ''' the Catch reports that.
    ''' </summary>
    Private Sub ProceedEntry()
        If grdDet.CurrentRow Is Nothing OrElse grdDet.CurrentRow.Index < 0 Then Exit Sub
        MousePointer(1)
        Try
            VillCode = cGen.TrimQ(grdDet.CurrentRow.Cells(0).Value)
            VillNo = Val(cGen.TrimQ(grdDet.CurrentRow.Cells(2).Value))
            VillNo = IIf(VillNo <= 0, 0, VillNo)
            VillNameE = cGen.TrimQ(grdDet.CurrentRow.Cells(1).Value)
            VillNameT = cGen.TrimQ(grdDet.CurrentRow.Cells(5).Value)
            Taluk = cGen.TrimQ(grdDet.CurrentRow.Cells(6).Value)
            TalukE = cGen.TrimQ(grdDet.CurrentRow.Cells(3).Value)
            District = cGen.TrimQ(grdDet.CurrentRow.Cells(7).Value)
            FullVer = IIf(cGen.TrimQ(grdDet.CurrentRow.Cells(9).Value), "1", "0")

            StatusMsg("Loading Village Accounts ... Please Wait ...")

            frmWelcome.lblVill.Text = ""
            frmWelcome.lblTrial.Text = ""

            frmWorkingOn.Show()
            Me.Hide()

            BG1.RunWorkerAsync()

        Catch ex As Exception
            MsgErr("Proceed Entry" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works out blnLicensed for the open village. It builds the activation code, checks
    ''' registration and blocking remotely, resets counters once per year, and reads the license
    ''' window and key from Tbl_Vill. It then registers the machine if needed, and validates the key
    ''' and stores it both locally and remotely. Debug mode always ends licensed, and the Trial or
    ''' Registered label is set at the end.
    ''' </summary>
    Private Sub CheckLicense()

        Try
            blnLicensed = False
            StatusMsg("Checking License ... Please Wait ...")
            DoEvents()

            Dim sSQL As String = ""
            Dim blnLicExpired As Boolean = False
            Dim drV As DataRow = Nothing

            Dim CL As New clsLic
            Dim sLicKey As String = ""

            Dim blnExpired As Boolean

            Dim blnARCH As Boolean = Environment.Is64BitOperatingSystem
            Dim blnP64 As Boolean = Environment.Is64BitProcess

            Dim strUser As String = ""
            Dim strEMail As String = ""

            Dim regPath As String = "SOFTWARE\" & cGen.AppComp & "\" & cGen.AppName & "\Settings"


            ' For example, VillCode 105, VillNo 2, Fasli 1433, TalukE T and FullVer 1 give
            ' 1052|1433|T|Modern|1. VillNo 0 gives 105|1433|T|Modern|1. The activation code
            ' derived from this becomes the remote node key.
            CL.AddSecretKey = Val(VillCode) & IIf(Val(VillNo) > 0, Val(VillNo), "") & "|" & Val(Fasli) & "|" & TalukE & "|Modern|" & Val(FullVer)

            sMac_ID = CL.GetActivationCode
            ' When offline, both flags keep whatever values they already had.
            If IsInternetOn() Then
                blnCheckRegistered = Check_Registered(sMac_ID)
                blnUserBlocked = Check_User_Blocked(sMac_ID)
            End If

            If blnUserBlocked And Not blnDebug Then
                MsgErr("UnAuthorized Usage !" & vbNewLine & vbNewLine &
                    "Please contact Software Publisher !!")
                AppClose()
            End If

            ' The absence of the marker table Tbl_<Fasli> means this file is being opened in a new
            ' year. LicenseExpired and OpenCount are then reset for this village, and the marker
            ' is created so that the reset happens once per year in each file.
            If Not cDB.TableExists(CN, "Tbl_" & Fasli) Then
                sSQL = "Update Tbl_Vill Set LicenseExpired = False, OpenCount = 0 Where VillCode = '" & SqlQ(VillCode) & "' and VillNo = " & Val(VillNo)
                cDB.UpdateDB(sSQL, CN)
                sSQL = "Create Table Tbl_" & Fasli & " (Idx Byte)"
                cDB.UpdateDB(sSQL, CN)
            End If

            blnExpired = False

            drV = cDB.GetRowValueAt("Select * from Tbl_Vill Where VillCode = '" & SqlQ(VillCode) & "' and VillNo = " & Val(VillNo), CN)
            If drV IsNot Nothing Then
                ' The license counts only strictly inside the window. A LicenseFrom of now or
                ' later, or a LicenseTo of now or earlier, marks it expired and drops the key.
                ' Dates that cannot be converted throw into the Catch, leaving blnLicensed False
                ' unless in debug mode.
                If CDate(drV.Item("LicenseFrom")) >= Now Or CDate(drV.Item("LicenseTo")) <= Now Then
                    blnExpired = True
                    sLicKey = ""
                Else
                    sLicKey = cGen.TrimQ(drV.Item("LicenseCode"), False, True)
                End If
            End If
            drV = Nothing

            ' User and EMail are read from the app's Settings key in the machine hive. If the
            ' default view lacks that key, the WOW6432Node path is tried.
            Using regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Default)
                If regkey IsNot Nothing Then
                    Using vKey As Microsoft.Win32.RegistryKey = regkey.OpenSubKey(regPath, Microsoft.Win32.RegistryKeyPermissionCheck.ReadSubTree)
                        If vKey Is Nothing Then
                            regPath = "SOFTWARE\WOW6432Node\" & cGen.AppComp & "\" & cGen.AppName & "\Settings"
                            Using vKey2 As Microsoft.Win32.RegistryKey = regkey.OpenSubKey(regPath, Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
                                If vKey2 IsNot Nothing Then
                                    strUser = vKey2.GetValue("User")
                                    strEMail = vKey2.GetValue("EMail")
                                    vKey2.Close()
                                End If
                            End Using
                        Else
                            strUser = vKey.GetValue("User")
                            strEMail = vKey.GetValue("EMail")
                            vKey.Close()
                        End If

                    End Using
                End If
            End Using

            ' Code 999 and debug mode skip this. Other villages get a default user and e-mail
            ' built from the English village name, and an unregistered machine is recorded
            ' remotely with an empty key.
            If Not VillCode = "999" AndAlso Not blnDebug Then
                If strUser.Trim = "" Then
                    strUser = VillNameE & " VAO"
                End If
                If strEMail.Trim = "" Then
                    strEMail = VillNameE & ".vao@gmail.com"
                End If
                If Not blnCheckRegistered Then
                    Save_License_Info(sMac_ID, Fasli, strUser, strEMail, "", DistrictE, TalukE, VillNameE, VillCode, VillNo)
                End If
            End If


            ' An expired license clears the stored key, marks the row expired and counts one more
            ' opening. The software then carries on as a trial.
            If blnExpired Then
                sSQL = "Update Tbl_Vill Set LicenseCode = '', LicenseExpired = True, OpenCount = OpenCount + 1 Where VillCode = '" & SqlQ(VillCode) & "' and VillNo = " & Val(VillNo)
                cDB.ExecuteQuery(sSQL, CN)
                If Not blnDebug Then
                    MsgErr("Your License Expired !" & vbNewLine &
                        "but you can use this Software as Trial Version ..." & vbNewLine & vbNewLine &
                        "Contact System Administrator !!!")
                End If
            Else
                If sLicKey = "" Then
                    If Not blnDebug Then
                        Msg("CalroNia Software is not Licensed for this Village !" & vbNewLine &
                    "but you can use this Software as Trial Version ..." & vbNewLine & vbNewLine &
                    "Contact System Administrator for Licensing !!!")
                    End If
                End If
            End If

            ' The key is checked first with clsLic.IsValidLicenseKey and then with
            ' IsValidLicense_New. A valid key is written back to the row. The remote record is
            ' then merged if the machine was found registered, or created if not.
            If Trim(sLicKey) <> "" Then

                If blnDebug Then
                    blnLicensed = True
                Else
                    blnLicensed = CL.IsValidLicenseKey(Trim(sLicKey))
                    If Not blnLicensed Then
                        blnLicensed = IsValidLicense_New(sLicKey)
                    End If
                    If blnLicensed Then
                        StatusMsg("Updating New Configuration... Please wait ...")
                        sSQL = "Update Tbl_Vill Set LicenseCode = '" & SqlQ(sLicKey) & "' Where VillCode = '" & SqlQ(VillCode) & "' and VillNo = " & Val(VillNo)
                        ' If the local write fails, the method returns early, skipping the status
                        ' and label updates at its end.
                        If Not cDB.ExecuteQuery(sSQL, CN) Then
                            Exit Sub
                        Else
                            If blnCheckRegistered Then
                                Update_License_Info(sMac_ID, Fasli, strUser, strEMail, sLicKey, DistrictE, TalukE, VillNameE, VillCode, VillNo)
                            Else
                                Save_License_Info(sMac_ID, Fasli, strUser, strEMail, sLicKey, DistrictE, TalukE, VillNameE, VillCode, VillNo)
                            End If
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            MsgErr("Check License" & vbCrLf & ex.Message)
        End Try
        ' Debug mode counts as licensed even when an exception above cut the check short.
        If blnDebug Then blnLicensed = True
        StatusMsg("")

        frmWelcome.lblTrial.Text = IIf(blnLicensed, "Registered ", "Trial ") & "Version"

        frmWorkingOn.Hide()

    End Sub

    ''' <summary>
    ''' Encrypts sMac_ID with EncryptString. The key is the 32-byte SHA-256 digest of the ASCII
    ''' secret text, and a newly created 16-byte array is passed as the third argument.
    ''' </summary>
    Private Function GenNewLic() As String
        Dim CL As New clsLic
        Dim sMacID As String = sMac_ID
        Dim sSecretKey As String = "YOUR_LICENSE_SECRET"

        ' Hash the text and store it in a byte array.
        Dim hashValue As Byte()
        Dim alg As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()

        hashValue = alg.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sSecretKey))
        Dim hashKey As Byte() = New Byte(15) {}

        Dim sOut As String = EncryptString(sMacID, hashValue, hashKey)
        Return sOut
    End Function

    ''' <summary>
    ''' Only header cells of columns 5 and above get the Diamond font here. Data cells are handled
    ''' by grdDet_CellFormatting.
    ''' </summary>
    Private Sub grdDet_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.ViewCellFormatting
        If diamondFont Is Nothing Then diamondFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Dim hFont As Font = diamondFont

        If e.Column.Index > 4 Then
            If TypeOf e.CellElement Is GridHeaderCellElement Then
                e.CellElement.Font = hFont
            End If
        End If
    End Sub


    ''' <summary>
    ''' Cell elements in the grid are recycled while scrolling. So columns 0 to 4 must have any
    ''' locally set font cleared, or a reused element would keep the Diamond font from another
    ''' column.
    ''' </summary>
    Private Sub grdDet_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.CellFormatting
        If diamondFont Is Nothing Then diamondFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Dim hFont As Font = diamondFont

        If e.Column.Index > 4 Then
            e.CellElement.Font = hFont
        Else
            e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub grdDet_KeyDown(sender As Object, e As KeyEventArgs) Handles grdDet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not blnConfig Then
                ProceedEntry()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The exit prompt appears only in configuration mode. It also covers the Me.Close calls at the
    ''' end of btnSave and the worker's completion handler, where a No answer keeps the form open.
    ''' </summary>
    Private Sub frmConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If btnSave.Visible Then
            If MsgBox("Are you sure to Exit ?", vbYesNo + vbQuestion, cGen.AppName) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It builds dbFile from dbPath and the globals that ProceedEntry
    ''' set, and copies last year's file forward in the same order as btnSave. It never extracts the
    ''' archive, so when no file exists, IsDB_Found in the completion handler decides what happens
    ''' next.
    ''' </summary>
    Private Sub BG1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BG1.DoWork
        Dim FO As New clsFileOP
        Dim dbFileI As String = ""
        Dim sSQL As String = ""

        Try
            dbFile = dbPath & TalukE & "\" & VillCode & "\" & IIf(VillNo <= 0, "", VillNo & "\") & Fasli & "_VillAccts" & "." & sDBExt
            StatusMsg("Creating " & VillNameE & IIf(VillNo <= 0, "", "-" & VillNo) & " Village Details. Please wait ...")

            dbFileI = dbPath & TalukE & "\" & VillCode & "\" & IIf(VillNo <= 0, "", VillNo & "\") & Val(Fasli) - 1 & "_VillAccts" & "." & sDBExt
            If FO.FileIsExists(dbFileI) Then
                If Not FO.FileIsExists(dbFile) Then
                    FO.CopyFile(dbFileI, dbFile)
                End If
            End If

            dbFileI = dbPath & TalukE & "\" & VillCode & "\" & Val(Fasli) - 1 & "_VillAccts" & "." & sDBExt
            If FO.FileIsExists(dbFileI) Then
                If Not FO.FileIsExists(dbFile) Then
                    FO.CopyFile(dbFileI, dbFile)
                End If
            End If

            StatusMsg("Loading " & VillNameE & IIf(VillNo <= 0, "", "-" & VillNo) & " Village Details. Please wait ...")

            MousePointer(1)

        Catch ex As Exception
            MsgErr("DoWork" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after DoWork. It verifies the database, reconnects, applies the same schema upgrade and
    ''' stamps as btnSave, and runs CheckLicense and Update_10Part2_Live. It then enables FrmMain
    ''' and fills its labels. Any failure shows this form again so another village can be chosen.
    ''' </summary>
    Private Sub BG1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG1.RunWorkerCompleted

        Try
            Dim sSQL As String = ""
            If Not IsDB_Found() Then
                StatusMsg("")
                MsgErr("Database Configuration Failed !" & vbNewLine & vbNewLine &
                        "Please contact System Administrator !!!")
                MousePointer(0)
                frmWorkingOn.Hide()
                Me.Show()
                Exit Sub
            End If


            ' An open connection is closed first so that DBConnect opens against the dbFile set in
            ' DoWork.
            If CN IsNot Nothing Then
                If Not CN.State = ConnectionState.Closed Then
                    CN.Close()
                End If
            End If
            If DBConnect() Then
                StatusMsg("Database Connected Successfully !!!")
            Else
                MousePointer(0)
                frmWorkingOn.Hide()
                Me.Show()
                Exit Sub
            End If

            StatusMsg("Loading " & VillNameE & IIf(VillNo <= 0, "", "-" & VillNo) & " Village Details. Please wait ...")

            'Alter Statement for Prefix Code - 26.02.2018

            sSQL = "Alter Table Tbl_Vill Add Column PrefCode Text(15)"
            cDB.UpdateDB(sSQL, CN)

            sSQL = "Alter Table Tbl_Vill Add Column VillNo Byte "
            cDB.UpdateDB(sSQL, CN)

            sSQL = "Alter Table Tbl_Vill Add Column OnlineRec Byte"
            cDB.UpdateDB(sSQL, CN)

            sSQL = "Update Tbl_Vill Set VillNo = 0 Where VillNo IS NULL "
            cDB.UpdateDB(sSQL, CN)

            sSQL = "Update Tbl_Vill Set OnlineRec = 1 Where OnlineRec IS NULL "
            cDB.UpdateDB(sSQL, CN)

            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column Village Text(50)", CN)
            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column Taluk Text(50)", CN)
            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column District Text(50)", CN)
            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column VillageE Text(50)", CN)
            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column TalukE Text(50)", CN)
            cDB.UpdateDB("Alter Table Tbl_Vill Alter Column DistrictE Text(50)", CN)

            sSQL = "Update Tbl_Vill Set Fasli = '" & SqlQ(Trim(txtFasli.Text)) & "', VillCode = '" & SqlQ(VillCode) & "' "
            cDB.UpdateDB(sSQL, CN)

            ' Rows still at VillNo 0 take the opened village's number, matching the lookups in
            ' CheckLicense that filter on VillNo.
            sSQL = "Update Tbl_Vill Set VillNo = " & Val(VillNo) & " Where VillNo = 0"
            cDB.UpdateDB(sSQL, CN)
            ' The license check has to come after the stamping above, because it looks up the row
            ' by VillCode and VillNo.
            CheckLicense()
            Update_10Part2_Live()

            MousePointer(0)
            FrmMain.Timer1.Enabled = True
            FrmMain.TB1.Enabled = True
            FrmMain.MainMenu.Enabled = True
            frmWelcome.LoadVillInfo()
            frmWelcome.lblVill.Visible = True
            FrmMain.InitMenu()
            FrmMain.lblFasli.Text = "gryp : " & Fasli
            FrmMain.lblVill.Text = VillCode & "." & VillNameWithCode
            FrmMain.lblTaluk.Text = Taluk
            FrmMain.lblDist.Text = District
            FrmMain.lblVillE.Text = VillCode & "." & VillNameE
            FrmMain.lblTalukE.Text = TalukE
            FrmMain.lblDistE.Text = DistrictE
            Me.Close()

        Catch ex As Exception
            MsgErr("RunWork_Complete" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' After an edit, the English text columns 1 to 4 go through TrimS. The display columns 5 to 7
    ''' are converted with Convert_Uni2Diamond_Font so the stored text matches the Diamond font used
    ''' to draw those columns.
    ''' </summary>
    Private Sub grdDet_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellEndEdit
        If grdDet.CurrentRow Is Nothing Then Exit Sub

        If e.ColumnIndex >= 1 AndAlso e.ColumnIndex <= 4 Then
            grdDet.CurrentRow.Cells(e.ColumnIndex).Value = TrimS(grdDet.CurrentRow.Cells(e.ColumnIndex).Value)
        End If
        If e.ColumnIndex >= 5 AndAlso e.ColumnIndex <= 7 Then
            grdDet.CurrentRow.Cells(e.ColumnIndex).Value = Convert_Uni2Diamond_Font(grdDet.CurrentRow.Cells(e.ColumnIndex).Value)
        End If
    End Sub

End Class
