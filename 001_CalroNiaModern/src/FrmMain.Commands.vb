' Handles the commands of the main MDI window. Buttons and menu items open child forms inside this
' window, open modal dialogs, or forward to another control's PerformClick so that each feature
' has a single handler. PDF and Excel jobs start by filling frmWait's task fields and then calling
' ShowDialog, in most cases after checking that the target workbook is not locked. Many handlers
' check FullVer, build paths from TalukE, VillCode, VillNo and Fasli, and share the form's cFile
' helper. Folder preparation runs on BG1, temp cleanup runs again when the window closes, and
' Backup zips the database together with its config files.
Option Compare Text
Imports System.IO.Compression
Imports System.IO
Imports CalroNia.modGen
Imports System.ComponentModel

Partial Public Class FrmMain
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The frmWait fields are all assigned before ShowDialog, so they are already in place when the
    ''' modal dialog opens. mnuPunchai's Tag must hold a numeric string, because CInt throws on
    ''' empty or non-numeric text.
    ''' </summary>
    Private Sub mnuPunchaii_Click(sender As System.Object, e As System.EventArgs) Handles mnuPunchaii.Click
        frmWait.sTask = "pdf"
        frmWait.iD_Adangal = 1
        frmWait.i_Vol = 2
        frmWait.i_SFNo = CInt(mnuPunchai.Tag)
        frmWait.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only sTask and iD_Adangal are set here. i_Vol and i_SFNo are not reset, so they keep
    ''' whatever was last assigned on the same frmWait instance.
    ''' </summary>
    Private Sub mnuNanchaiPorom_Click(sender As System.Object, e As System.EventArgs) Handles mnuNanchaiPorom.Click
        frmWait.sTask = "pdf"
        frmWait.iD_Adangal = 2
        frmWait.ShowDialog()
    End Sub
    Private Sub btn10Part2_Click(sender As System.Object, e As System.EventArgs) Handles btn10Part2.Click
        If Val(FullVer) <= 0 Then
            Msg("Software Is Configured For only Adangal !!!", False, "", True)
        End If
        ' The form is made an MDI child of this window, so it opens inside it, and BringToFront
        ' raises it if it was already open behind another child.
        frm10Part2.MdiParent = Me
        frm10Part2.Show()
        frm10Part2.BringToFront()
    End Sub

    ''' <summary>
    ''' The FileInUse check runs first, so a backup is never started while another process holds the
    ''' database open. This path asks for messages and the ZipFile route, and marks the run as not
    ''' automatic.
    ''' </summary>
    Private Sub btnBackup_Click(sender As System.Object, e As System.EventArgs) Handles btnBackup.Click
        Dim c As New lanbeTra.clsFileOP
        If Not c.FileInUse(dbFile) Then
            Backup(True, True, False)
        Else
            Msg("Database Is Opened Exclusively !", False, "", True)
        End If
        c = Nothing
    End Sub

    ''' <summary>
    ''' The backup archive holds the database file, Config.ini and Data\admin.mdb. bMsg controls the
    ''' result messages, bUserDotNET picks the ZipFile route over the other zip class, and
    ''' blnAutomatic suppresses opening the backup folder.
    ''' </summary>
    Private Sub Backup(Optional bMsg As Boolean = False, Optional bUserDotNET As Boolean = False, Optional blnAutomatic As Boolean = False)
        ' Val returns 0 for an empty or non-numeric village code, so no backup folder is ever
        ' built for it. The exit comes before MousePointer, so the cursor is left unchanged.
        If Val(VillCode) = 0 Then Exit Sub
        MousePointer(1)
        ' The backup root comes from the Backup key in the DB section, defaulting to a Backup
        ' folder under AppPath. AddSlash makes sure it ends with a backslash before subfolders are
        ' appended.
        Dim sBackupDir As String = cGen.AddSlash(Trim(cIni.IniRead(sINI, "DB", "Backup", cGen.AppPath & "Backup\")), "\")
        ' The local cFile shadows the form's field of the same name, so sExtFile is taken through
        ' Me.cFile explicitly.
        Dim cFile As New lanbeTra.clsFileOP, sExtFile As String = Me.cFile.GetFileNameWithExt(dbFile, True)
        ' Using Val drops leading zeros from the code. For example, a VillCode of "0412" gives the
        ' folder Backup\<taluk>\412\.
        sBackupDir = sBackupDir & TalukE & "\" & Val(VillCode) & "\"
        ' The archive name stamps the current time to the second, as in 412_ddMMyyyy_HHmmss.zip,
        ' so successive backups sit side by side.
        Dim sZipFile As String = sBackupDir & Val(VillCode) & "_" & Format(Now(), "ddMMyyyy_HHmmss") & ".zip"

        ' Any of these files that is missing at zip time is skipped; only dbFile has to exist for
        ' the run to count as a success.
        Dim arrFiles() As String = {dbFile, cGen.AppPath & "Config.ini", cGen.AppPath & "Data\admin.mdb"}
        ' Creation may fail silently, so the folder is checked again before anything is written
        ' into it.
        If Not cFile.FolderIsExists(sBackupDir) Then cFile.CreateDirectory(sBackupDir, False)
        If cFile.FolderIsExists(sBackupDir) Then
            If cFile.FileIsExists(dbFile) Then
                If bUserDotNET Then
                    ' ZipArchiveMode.Update creates the archive if it does not exist. The Using
                    ' block disposes it, and disposing is what writes the entries to disk.
                    Using zip As Compression.ZipArchive = ZipFile.Open(sZipFile, ZipArchiveMode.Update)
                        For Each sFile As String In arrFiles
                            If cFile.FileIsExists(sFile) Then
                                ' Entries are named by file name only, so the folder structure is
                                ' dropped. Config.ini and admin.mdb sit at the root of the archive
                                ' next to the database.
                                zip.CreateEntryFromFile(sFile, Path.GetFileName(sFile))
                            End If
                        Next
                    End Using
                Else
                    ' This route zips from dbPath plus the village code, passing only the
                    ' database's file name with its extension, so the two config files are not
                    ' included.
                    Dim z As New lanbeTra.clsZip
                    z.ZipIT(dbPath & VillCode, sZipFile, sExtFile, "")
                End If
                If bMsg Then Msg("Backup created successfully !", False, "", True)
            ElseIf bMsg Then
                Msg("Backup Unsuccessful !", False, "", True)
            End If
            ' The backup folder is opened only for manual runs, and only when ShowBackupFolder in
            ' the DB section is above 0. The default is 0, so the folder stays closed.
            If Not blnAutomatic Then
                If Val(cIni.IniRead(sINI, "DB", "ShowBackupFolder", 0)) > 0 Then
                    cFile.OpenFolder(sBackupDir)
                End If
            End If
        Else
            If bMsg Then Msg("Backup Unsuccessful !", False, "", True)
        End If
        MousePointer(0)
    End Sub

    Private Sub frmAdangalView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F5 or Ctrl+N is routed through mnuNewAdangal.PerformClick, so the shortcut takes exactly
        ' the same path as the menu item.
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.N And e.Control) Then
            mnuNewAdangal.PerformClick()
        End If
    End Sub

    Private Sub mnuAdangalList_Click(sender As System.Object, e As System.EventArgs) Handles mnuAdangalList.Click
        frmAdangalView.MdiParent = Me
        frmAdangalView.Show()
        frmAdangalView.BringToFront()
    End Sub

    Private Sub mnuNewAdangal_Click(sender As System.Object, e As System.EventArgs) Handles mnuNewAdangal.Click
        With frmAdangalEdit
            ' The Tag is set to "N" before InitData and ShowDialog, so it is already in place by
            ' the time either of them runs.
            .Tag = "N"
            .InitData()
            .ShowDialog()
        End With
    End Sub

    Private Sub btnAdang_Click(sender As System.Object, e As System.EventArgs)
        frmWait.sTask = "pdf"
        frmWait.iD_Adangal = 10
        frmWait.ShowDialog()
    End Sub

    Private Sub btnVillage_Click(sender As System.Object, e As System.EventArgs) Handles btnVillage.Click
        LoadConfig()
    End Sub
    Private Sub btnAReg_Click(sender As System.Object, e As System.EventArgs) Handles btnAReg.Click
        If Val(FullVer) <= 0 Then
            Msg("Software Configured for only Adangal !!!", False, "", True)
            Exit Sub
        ElseIf frmAReg Is Nothing Then
            frmAReg = New frmAdangalView
            frmAReg.MdiParent = Me
        End If
        ' The caption, sTag and button visibility are applied again on every click, so the view is
        ' always shown in this reduced layout: export, delete and refresh are visible, and editing
        ' and new-entry buttons are hidden.
        With frmAReg
            .Text = "m-gjpBtL tptuk;"
            .sTag = "A"
            .lblTitle.Text = "m-gjpBtL tptuk;"
            .btnNew.Visible = False
            .btnBMemoNum.Visible = False
            .btnLineSpace.Visible = False
            .btnExcel.Visible = False
            .btnExport.Visible = True
            .btnDel.Visible = True
            .btnRefresh.Visible = True
            .btnReset.Visible = False
            .btnEditCrop.Text = "Encroach"
            .btnEditCrop.Visible = False
            .Show()
            .BringToFront()
        End With
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
    End Sub

    Private Sub mnuDates_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDates.Disposed
    End Sub

    Private Sub mnuDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDates.Click
        frmThandalDates.ShowDialog()
    End Sub

    Private Sub btnWeb_Click(sender As System.Object, e As System.EventArgs) Handles btnWeb.Click
        Dim sURL As String = ""
        ' A non-empty sServerLink takes precedence. Otherwise the website_link setting is read,
        ' with a built-in default when that setting is absent.
        If sServerLink = "" Then
            sURL = ReadSetting("website_link", "https://www.landrecords.example")
        Else
            sURL = sServerLink
        End If
        cGen.WebOpen(sURL)
    End Sub

    Private Sub mnuRainRep_Click(sender As System.Object, e As System.EventArgs) Handles mnuRainRep.Click
        If Val(FullVer) <= 0 Then
            Msg("Software is Configured for only Adangal !!!", False, "", True)
            Exit Sub
        End If
        Dim cFile As New lanbeTra.clsFileOP
        ' The workbook path is AppPath\Exported\<taluk>\<village code>\, then an optional VillNo
        ' prefix, then Fasli and -RainFall.xlsx. With VillNo 7 the name starts "7-"; with VillNo 0
        ' or less it starts directly with the Fasli value.
        Dim sRainFallxlsx As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-RainFall.xlsx"
        ' The path is checked while the workbook is open elsewhere, for example in Excel. The user
        ' is told to close it before the export dialog is started.
        If cFile.FileInUse(sRainFallxlsx) Then
            Msg("Please close the Excel File In Use And Try again !", False, "", True)
            Exit Sub
        End If
        frmWait.sTask = "rain"
        frmWait.ShowDialog()
    End Sub

    Private Sub mnuRainEntry_Click(sender As System.Object, e As System.EventArgs) Handles mnuRainEntry.Click
        If Val(FullVer) <= 0 Then
            Msg("Software is Configured for only Adangal !!!", False, "", True)
            Exit Sub
        End If
        FrmRainFall.ShowDialog()
    End Sub

    Private Sub btnCerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerts.Click
        FrmCert.MdiParent = Me
        FrmCert.Show()
        FrmCert.BringToFront()
    End Sub

    Private Sub btnAbs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbs.Click
        FrmABS.MdiParent = Me
        FrmABS.Show()
        FrmABS.BringToFront()
    End Sub

    Private Sub btnAcct14_Click(sender As System.Object, e As System.EventArgs) Handles btnAcct14.Click
        If Val(FullVer) <= 0 Then
            Msg("Software is Configured for only Adangal !!!", False, "", True)
            Exit Sub
        End If
        Dim cFile As New lanbeTra.clsFileOP
        ' This uses the same path rule as the rain report, ending in -Acct14.xlsx, and the same
        ' in-use check runs before frmWait receives the acct14 task.
        Dim sAcct14xlsx As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-Acct14.xlsx"
        If cFile.FileInUse(sAcct14xlsx) Then
            Msg("Please close the Excel File In Use And Try again !", False, "", True)
            Exit Sub
        End If
        frmWait.sTask = "acct14"
        frmWait.ShowDialog()
    End Sub

    ''' <summary>
    ''' Empties the DV folder under the TempDir key in the CalroNia section, which defaults to the
    ''' system temp folder. The folder is created when it is missing.
    ''' </summary>
    Private Sub Clean_Temp()
        Dim sTempDir As String = cGen.AddSlash(cIni.IniRead(sINI, "CalroNia", "TempDir", cFile.GetTempDir), "\") & "DV"
        If cFile.FolderIsExists(sTempDir) Then
            cFile.DeleteDirectory_ResumeErr(sTempDir, "*.*")
        Else
            cFile.CreateDirectory(sTempDir, False)
        End If
        ' The folder is checked again because the delete above may have removed it. When it still
        ' exists, its remaining files are cleared.
        If cFile.FolderIsExists(sTempDir) Then cFile.DeleteFiles_ResumeErr(sTempDir, "*.*")
    End Sub
    Private Sub FrmMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' This uses the system temp folder directly rather than the configured TempDir, while
        ' Clean_Temp, run from Closed afterwards, handles the configured location.
        Dim sTempDir As String = cFile.GetTempDir & "\DV"
        cFile.DeleteDirectory_ResumeErr(sTempDir, "*.*")
    End Sub

    Private Sub btnThandal_Click_1(sender As System.Object, e As System.EventArgs) Handles btnThandal.Click
        If Val(FullVer) <= 0 Then
            Msg("Software is Configured for only Adangal !!!", False, "", True)
            Exit Sub
        End If
        Dim sThandalxlsx As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-Thandal.xlsx"
        If cFile.FileInUse(sThandalxlsx) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        frmWait.sTask = "thandal"
        frmWait.ShowDialog()
    End Sub

    Private Sub btnExtractor_Click(sender As System.Object, e As System.EventArgs) Handles btnExtractor.Click
        FrmExec.MdiParent = Me
        FrmExec.Show()
        FrmExec.BringToFront()
    End Sub

    Private Sub FrmMain_Closed(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        Clean_Temp()
    End Sub

    ''' <summary>
    ''' This runs on the BackgroundWorker thread, so it only does file system work and touches no
    ''' controls. It clears the temp DV folders, then makes sure the PDFs, Exported, Adangal, Certs
    ''' and Updates folders exist for the current taluk and village.
    ''' </summary>
    Private Sub BG1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BG1.DoWork
        Clean_Temp()
        Dim sUpdateDir As String = cGen.AddSlash(cFile.GetTempDir, "\") & "Updates\"
        Dim sTempDir As String = cGen.AddSlash(cFile.GetTempDir, "\")
        cFile.DeleteDirectory_ResumeErr(sTempDir & "DV", "*.*")
        ' Each parent folder is created before its village subfolder, so the nested paths exist
        ' when the permission calls below reach them.
        If Not cFile.FolderIsExists(cGen.AppPath & "PDFs") Then cFile.CreateDirectory(cGen.AppPath & "PDFs", False)
        If Not cFile.FolderIsExists(sTempDir & "Exported\" & TalukE) Then cFile.CreateDirectory(sTempDir & "Exported\" & TalukE, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Exported\" & TalukE) Then cFile.CreateDirectory(cGen.AppPath & "Exported\" & TalukE, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode) Then cFile.CreateDirectory(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Adangal\" & TalukE) Then cFile.CreateDirectory(cGen.AppPath & "Adangal\" & TalukE, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode) Then cFile.CreateDirectory(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Certs\" & TalukE) Then cFile.CreateDirectory(cGen.AppPath & "Certs\" & TalukE, False)
        If Not cFile.FolderIsExists(cGen.AppPath & "Certs\" & TalukE & "\" & VillCode) Then cFile.CreateDirectory(cGen.AppPath & "Certs\" & TalukE & "\" & VillCode, False)
        If Not cFile.FolderIsExists(sUpdateDir) Then cFile.CreateDirectory(sUpdateDir, False)
        ' Everyone is granted access on the top-level folders and on the village-level folders.
        ' For Adangal and Certs, the taluk-level folder between them is not passed here.
        cFile.SetPermissionforDir(cGen.AppPath & "PDFs", "Everyone")
        cFile.SetPermissionforDir(sTempDir & "Exported", "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Exported", "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Exported\" & TalukE, "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Exported\" & TalukE & "\" & VillCode, "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Adangal", "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Adangal\" & TalukE & "\" & VillCode, "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Certs", "Everyone")
        cFile.SetPermissionforDir(cGen.AppPath & "Certs\" & TalukE & "\" & VillCode, "Everyone")
        cFile.SetPermissionforDir(sUpdateDir, "Everyone")
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer keeps polling until a connection is detected.
        If IsInternetOn() Then
            ' The timer is disabled before ShowDialog because a modal dialog still pumps messages.
            ' Without this, further ticks would try to open frmWorking again while it is showing.
            Timer1.Enabled = False
            ' The exit button is hidden, so frmWorking cannot be left through it.
            frmWorking.cmdExit.Visible = False
            frmWorking.ShowDialog()
        End If
    End Sub

    Private Sub btnBills_Click(sender As System.Object, e As System.EventArgs) Handles btnBills.Click
        ' This shows the same configuration message as the other FullVer checks, and then the form
        ' is opened as an MDI child.
        If Val(FullVer) <= 0 Then Msg("Software Is Configured For only Adangal !!!", False, "", True)
        frmBills.MdiParent = Me
        frmBills.Show()
        frmBills.BringToFront()
    End Sub


    ''' <summary>
    ''' From here on, most menu items simply call PerformClick on the matching button or menu item,
    ''' so any checks in the target handler, such as the FullVer test or the workbook-in-use test,
    ''' also apply here.
    ''' </summary>
    Private Sub mnuAbs_Click(sender As System.Object, e As System.EventArgs) Handles mnuAbs.Click
        btnAbs.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CertificatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CertificatesToolStripMenuItem.Click
        btnCerts.PerformClick()
    End Sub

    Private Sub VillageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VillageToolStripMenuItem.Click
        btnVillage.PerformClick()
    End Sub

    Private Sub ExtractorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExtractorToolStripMenuItem.Click
        btnExtractor.PerformClick()
    End Sub

    Private Sub ARegToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ARegToolStripMenuItem.Click
        btnAReg.PerformClick()
    End Sub

    Private Sub ChittaAcct101ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChittaAcct101ToolStripMenuItem.Click
        btnChitta.PerformClick()
    End Sub

    Private Sub ViewEditToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewEditToolStripMenuItem.Click
        mnuAdangalList.PerformClick()
    End Sub

    Private Sub AdangalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdangalToolStripMenuItem.Click
        mnuAdangalImport.PerformClick()
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        btnAdangal.PerformClick()
    End Sub

    Private Sub PreviewPDFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PreviewPDFToolStripMenuItem.Click
        btnPreview.PerformClick()
    End Sub

    Private Sub AbstractToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AbstractToolStripMenuItem.Click
        btnAbs.PerformClick()
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        mnuNewAdangal.PerformClick()
    End Sub

    Private Sub CultivationAcct1And1AToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CultivationAcct1And1AToolStripMenuItem.Click
        btn1A.PerformClick()
    End Sub

    Private Sub EntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        mnuRainEntry.PerformClick()
    End Sub

    Private Sub RainReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RainReportToolStripMenuItem.Click
        mnuRainRep.PerformClick()
    End Sub

    Private Sub EncroachmentAcct71ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EncroachmentAcct71ToolStripMenuItem.Click
        btnBMemo.PerformClick()
    End Sub

    Private Sub Acct102ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Acct102ToolStripMenuItem.Click
        btn10Part2.PerformClick()
    End Sub

    Private Sub BillsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BillsToolStripMenuItem.Click
        btnBills.PerformClick()
    End Sub

    Private Sub ThandalAcct13ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ThandalAcct13ToolStripMenuItem.Click
        btnThandal.PerformClick()
    End Sub

    Private Sub Acct14ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Acct14ToolStripMenuItem.Click
        btnAcct14.PerformClick()
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        btnUpd.PerformClick()
    End Sub

    Private Sub LicenseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LicenseToolStripMenuItem.Click
        btnAbout.PerformClick()
    End Sub

    Private Sub WebsiteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WebsiteToolStripMenuItem.Click
        btnWeb.PerformClick()
    End Sub

    ''' <summary>
    ''' The title shows 64Bit or 32Bit depending on blnIsApp64Bit. The three license buttons are
    ''' hidden, so this dialog is view-only, unlike the path through btnAbout used by
    ''' LicenseToolStripMenuItem.
    ''' </summary>
    Private Sub CalroNiaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CalroNiaToolStripMenuItem.Click
        With frmAbout
            .Text = "About CalroNia Software" & IIf(blnIsApp64Bit, " - 64Bit", " - 32Bit")
            .cmdReqLic.Visible = False
            .cmdRecvLic.Visible = False
            .cmdReg.Visible = False
            .ShowDialog()
        End With
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        btnSettings.PerformClick()
    End Sub

    Private Sub BackupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        btnBackup.PerformClick()
    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CalculatorToolStripMenuItem.Click
        btnCalc.PerformClick()
    End Sub

    Private Sub NotepadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NotepadToolStripMenuItem.Click
        ' The path is formed by appending Notepad.exe directly to GetWinSysDir's result. Existence
        ' is checked first, so a missing file produces a message instead of a failed launch.
        Dim sNotepadPath As String = cGen.GetWinSysDir() & "Notepad.exe"
        If cFile.FileIsExists(sNotepadPath) Then
            cFile.OpenFile(sNotepadPath)
        Else
            Msg("Windows Notepad Not found !", False, "", True)
        End If
    End Sub

    Private Sub ARegisterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ARegisterToolStripMenuItem.Click
        mnuImportA.PerformClick()
    End Sub

    Private Sub ChittaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChittaToolStripMenuItem.Click
        mnuImportC.PerformClick()
    End Sub

    Private Sub IrrigationSourceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IrrigationSourceToolStripMenuItem.Click
        mnuIrrClass.PerformClick()
    End Sub

    Private Sub LandClassificationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LandClassificationToolStripMenuItem.Click
        mnuPoromClass.PerformClick()
    End Sub

    Private Sub CropsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CropsToolStripMenuItem.Click
        mnuCrops.PerformClick()
    End Sub

    Private Sub StructuresInLandToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StructuresInLandToolStripMenuItem.Click
        mnuStruct.PerformClick()
    End Sub

    Private Sub EncroachmentTypesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EncroachmentTypesToolStripMenuItem.Click
        mnuBuild.PerformClick()
    End Sub


    Private Sub IrusalDatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IrusalDatesToolStripMenuItem.Click
        mnuDates.PerformClick()
    End Sub

    Private Sub HamletVillagesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HamletVillagesToolStripMenuItem.Click
        mnuVill.PerformClick()
    End Sub

    Private Sub mnuImportA_Click(sender As System.Object, e As System.EventArgs) Handles mnuImportA.Click
    End Sub

    Private Sub RuralToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RuralToolStripMenuItem.Click
        ' The two Rural and two Natham items differ only in their targets. These first two feed
        ' the land and natham imports of the A register, and the "1" variants below feed the
        ' Chitta imports.
        mnuImportARegLand.PerformClick()
    End Sub

    Private Sub NathamToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NathamToolStripMenuItem.Click
        mnuImportARegNatham.PerformClick()
    End Sub

    ''' <summary>
    ''' This forwards to the land Chitta import, matching NathamToolStripMenuItem1, which forwards
    ''' to the natham Chitta import.
    ''' </summary>
    Private Sub RuralToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles RuralToolStripMenuItem1.Click
        mnuImportLandChitta.PerformClick()
    End Sub

    Private Sub NathamToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles NathamToolStripMenuItem1.Click
        mnuImportNathamChitta.PerformClick()
    End Sub

End Class
