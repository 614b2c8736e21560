' Main window of the program, and parent of the forms it opens as MDI children. The constructor
' fills the title and mode labels. Load checks the INI file, closes the login form and starts
' background worker BG1, and Shown opens the welcome child. Toolbar and menu handlers open other
' forms as modal dialogs or MDI children, and the Chitta, 1A and B-memo views open only when
' Val(FullVer) is above zero. Export and PDF tasks hand their choices to frmWait through its
' public fields before its modal ShowDialog. Option Compare Text makes every string comparison in
' this file case-insensitive.
Option Compare Text

Imports lanbeTra.clsDB
Imports lanbeTra.clsString
Imports lanbeTra

Partial Public Class FrmMain
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Helper instances shared by the handlers below: cIni reads sINI settings and cFile checks for
    ''' and opens files.
    ''' </summary>
    Dim cIni As New clsINI
    Dim cFile As New clsFileOP
    Dim cLic As New clsLic


    Public Sub New()
        InitializeComponent()

        ' The label text is reused in the title, so it must be set first. With blnIsApp64Bit True,
        ' the title ends " (64 Bit) ".
        lblAppMode.Text = IIf(blnIsApp64Bit, "64 Bit", "32 Bit")

        Me.Text = "CalroNia Software Modern Version - Software for VAO to Maintain Village Records for Fasli - " & Fasli & " - Ver. " & cGen.AppVer & _
               " (" & lblAppMode.Text & ") "
        lblFasli.Text = "gryp : " & Fasli

        ' Lets pending window messages run so the new title and labels paint before construction
        ' returns.
        DoEvents()

    End Sub


    ''' <summary>
    ''' Runs after FormClosing has let the close go ahead. Backup runs only outside the debugger and
    ''' only when the DB/AutoBackup value is above zero; a missing or non-numeric value gives Val 0,
    ''' so there is no backup. Clean_Temp and AppClose run in every case.
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Debugger.IsAttached = False Then

            If Val(cIni.IniRead(sINI, "DB", "AutoBackup", 0)) > 0 Then Backup(False, True, True)

            For w As Integer = 0 To 100
                MousePointer(1)
            Next
        End If

        Clean_Temp()
        AppClose()

    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmWorkingOn.Hide()

        ' Closes from Application.Exit, Windows shutdown, the MDI parent or Task Manager skip the
        ' prompt. Any other reason, such as the user closing the window, asks first, and a No
        ' answer sets e.Cancel so the form stays open.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall, CloseReason.WindowsShutDown, CloseReason.MdiFormClosing, CloseReason.TaskManagerClosing
                ' Do nothing
            Case Else
                ' Replace strips the "?", so the prompt reads "Are you sure to Exit " followed by
                ' the app name and " Software ?".
                If MsgBox("Are you sure to Exit ?".Replace("?", "") & cGen.AppName & " Software ?",
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, cGen.AppName) = MsgBoxResult.No Then e.Cancel = True
        End Select

    End Sub

    Private Sub SetPermission_Reg()

        Dim strDNS As String = Environment.UserDomainName & "\" & Environment.UserName
        Dim rs As New System.Security.AccessControl.RegistrySecurity
        Try
            rs.AddAccessRule(New Security.AccessControl.RegistryAccessRule(strDNS, Security.AccessControl.RegistryRights.FullControl, Security.AccessControl.InheritanceFlags.None, Security.AccessControl.PropagationFlags.None, Security.AccessControl.AccessControlType.Allow))
            Dim key As Microsoft.Win32.RegistryKey = Nothing
            key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Windows", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree, Security.AccessControl.RegistryRights.FullControl)
            key.SetAccessControl(rs)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sDBLoc As String = ""
        Dim sFLoc As String = ""

        ' Shows the form and pumps messages before the slower work, so the window is visible while
        ' the INI is read and BG1 starts.
        Me.Show()
        DoEvents()

        TB1.Enabled = False

        ' sDBLoc and sFLoc stay empty unless the INI exists. Without the INI, the user is told,
        ' the form is closed and AppClose is called.
        If cFile.FileIsExists(sINI) Then
            sDBLoc = cIni.IniRead(sINI, "Database", "Path", "")
            sFLoc = cIni.IniRead(sINI, "Files", "Location", "")
        Else
            Msg("Configuration File Missing !", False, "", True)
            Me.Close()
            AppClose()
        End If
        frmLogin.Close()

        ' Starts the background worker only after the login form is closed.
        BG1.RunWorkerAsync()

    End Sub


    ''' <summary>
    ''' Reads the preference row with PIdx = 1, and does nothing when that row is absent. btnImports
    ''' follows blnOnlineRecs.
    ''' </summary>
    Sub InitMenu()

        Dim dRow As DataRow = Nothing
        Dim sSQL As String = "Select * from Tbl_Pref Where PIdx = 1"
        dRow = cDB.GetRowValueAt(sSQL, CN)

        If dRow IsNot Nothing Then

            btnImports.Enabled = blnOnlineRecs

            Dim blnPSOnly As Boolean = True

            btnAdangal.Visibility = Telerik.WinControls.ElementVisibility.Visible

            If blnPSOnly Then Exit Sub

            ' With an Adangal_Nos above 1, both Punchai menu items get numbered captions and carry
            ' Last_SFNo in their Tag for mnuPunchai_Click. Otherwise the second item is collapsed.
            If Val(dRow("Adangal_Nos")) > 1 Then
                mnuPunchai.Text = "g[d;bra; mlA;fy; - 1"
                mnuPunchai.Tag = Val(dRow("Last_SFNo"))

                mnuPunchaii.Text = "g[d;bra; mlA;fy; - 2"
                mnuPunchaii.Tag = Val(dRow("Last_SFNo"))
                mnuPunchaii.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                mnuPunchaii.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each master-list handler sets frmMaster.iTag to its own number, from 1 to 7, then calls
    ''' InitDet and opens the form modally. The handlers differ only in that number.
    ''' </summary>
    Private Sub mnuIrrClass_click(sender As Object, e As EventArgs) Handles mnuIrrClass.Click
        frmMaster.iTag = 1
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub

    Private Sub mnuPoromClass_(sender As Object, e As EventArgs) Handles mnuPoromClass.Click
        frmMaster.iTag = 2
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub
    Private Sub mnuCropClass_(sender As Object, e As EventArgs)
        frmMaster.iTag = 3
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub
    Private Sub mnuCrops_(sender As Object, e As EventArgs) Handles mnuCrops.Click
        frmMaster.iTag = 4
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub
    Private Sub mnuBuild_(sender As Object, e As EventArgs) Handles mnuBuild.Click
        frmMaster.iTag = 5
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub
    Private Sub mnuStruct_(sender As Object, e As EventArgs) Handles mnuStruct.Click
        frmMaster.iTag = 6
        frmMaster.InitDet()
        frmMaster.ShowDialog()
    End Sub
    Private Sub mnuVill_Click(sender As Object, e As EventArgs) Handles mnuVill.Click
        frmMaster.iTag = 7
        frmMaster.InitDet()
        frmMaster.ShowDialog()

    End Sub

    Private Sub btnAdangal_Click(sender As Object, e As EventArgs) Handles btnAdangal.Click

        ExportAdangal()


    End Sub


    ''' <summary>
    ''' FrmChittaDet is reused as an MDI child, and BringToFront raises it if it is already open.
    ''' </summary>
    Private Sub btnChitta_Click(sender As Object, e As EventArgs) Handles btnChitta.Click
        If Val(FullVer) > 0 Then
            FrmChittaDet.MdiParent = Me
            FrmChittaDet.Show()
            FrmChittaDet.BringToFront()
        Else
            Msg("Software is Configured for only Adangal !!!", False, "", True)
        End If

    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        MoonPDFViewer()
    End Sub
    Private Sub MoonPDFViewer()
        Dim Ofd As New OpenFileDialog
        With Ofd
            .CheckFileExists = True
            .CheckPathExists = True

            .DefaultExt = ".pdf"
            .Filter = "PDF File(s) |*.pdf"
            .Title = "Select any PDF Adangal to Preview"
            .FileName = ""

            ' Only OK means a file was picked.
            Dim blnOk As Boolean? = (Ofd.ShowDialog = DialogResult.OK)
            If blnOk = True Then
                If Trim(.FileName) <> "" Then
                    Dim cOP As New clsFileOP
                    ' The viewer must sit in the application folder. The chosen path is wrapped in
                    ' quotes so a path with spaces, such as C:\My Docs\a.pdf, reaches the viewer
                    ' as one argument.
                    Dim strPDFRead As String = cGen.AppPath & "MoonPDF.exe"
                    If cOP.FileIsExists(strPDFRead) Then
                        cOP.OpenFile(strPDFRead, """" & Trim(.FileName) & """")
                    Else
                        Msg("PDF Viewer is unAvailable at this time !!!", False, "", True)
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub ExportAdangal()

        ' llTrace stays True unless the export dialog returns OK, so Cancel or closing the dialog
        ' leaves the sub right after the dialog is closed. The checkbox and text values are read
        ' before Close.
        Dim llTrace As Boolean = True
        Dim blnPu As Boolean = False
        Dim blnNa As Boolean = False
        Dim blnPo As Boolean = False
        Dim blnMob As Boolean = False
        Dim blnMana As Boolean = False
        Dim strPu As String = ""
        Dim strNa As String = ""

        FrmAdangalExport.ShowDialog()
        If FrmAdangalExport.DialogResult = DialogResult.OK Then
            blnPu = FrmAdangalExport.chkPunchai.Checked
            blnNa = FrmAdangalExport.chkNanchai.Checked
            blnPo = FrmAdangalExport.chkPorom.Checked
            blnMana = FrmAdangalExport.chkManavari.Checked
            blnMob = FrmAdangalExport.chkMobile.Checked

            ' A Punchai or Nanchai text is taken only when its box is checked, and frmWait gets it
            ' under the same condition.
            If blnPu Then strPu = FrmAdangalExport.txtPunchai.Text.Trim
            If blnNa Then strNa = FrmAdangalExport.txtNanchai.Text.Trim

            llTrace = False
        End If
        FrmAdangalExport.Close()
        If llTrace Then Exit Sub

        With frmWait
            ' With the Mobile box ticked, the task is "mobileadangal"; otherwise it is
            ' "newexport". Every option flag is copied to frmWait before its modal ShowDialog runs
            ' the task.
            .sTask = IIf(blnMob, "mobileadangal", "newexport")
            .blnPu = blnPu
            .blnNa = blnNa
            .blnPo = blnPo
            .blnMana = blnMana
            .blnMob = blnMob

            If blnPu Then .strPunchai = strPu
            If blnNa Then .strNanchai = strNa

            .ShowDialog()
        End With


    End Sub

    Private Sub btn1A_Click(sender As Object, e As EventArgs) Handles btn1A.Click
        If Val(FullVer) > 0 Then
            frm1A.MdiParent = Me
            frm1A.Show()
            frm1A.BringToFront()
        Else
            Msg("Software is Configured for only Adangal !!!", False, "", True)
        End If
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpd.Click

        ' The connection check only warns, and frmWorking opens either way.
        If IsInternetOn() = False Then MsgErr("Make sure Internet Connecion is Available now !", "")

        frmWorking.ShowDialog()

    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click

        frmAbout.Text = "CalroNia Software" & IIf(blnIsApp64Bit, " - 64Bit", " - 32Bit") & " - License"
        frmAbout.ShowDialog()
    End Sub

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click

        ' The system directory is joined straight onto "calc.exe", with no separator added here.
        Dim sCalc As String = cGen.GetWinSysDir() + "calc.exe"
        If cFile.FileIsExists(sCalc) Then
            cFile.OpenFile(sCalc)
        Else
            Msg("Windows calculator Not found !", False, "", True)
        End If

    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        frmSettings.ShowDialog()

    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmWelcome.MdiParent = Me
        frmWelcome.Show()
    End Sub

    Private Sub btnBMemo_Click(sender As Object, e As EventArgs) Handles btnBMemo.Click

        If Val(FullVer) <= 0 Then
            Msg("Software Is Configured For only Adangal !!!", False, "", True)
            Exit Sub
        End If
        ' A single frmAdangalView instance is kept in frmBMem and created only the first time. Its
        ' captions, tooltips and button visibility are set again on every click before it is
        ' shown.
        If frmBMem Is Nothing Then
            frmBMem = New frmAdangalView
            frmBMem.MdiParent = Me
        End If
        With frmBMem
            .Text = "fpuhk fzf;F vz; 7 - Mf;ukz tptuk; "
            .sTag = "B"
            .lblTitle.Text = "Mf;ukz tptuk;"
            .btnNew.Visible = False
            .btnBMemoNum.Visible = True
            .btnLineSpace.Visible = False
            .btnExcel.Visible = True
            .btnReset.Visible = True

            .btnEditCrop.Text = "Encroach"

            .ToolTip1.SetToolTip(.btnAEdit, "Edit BMemo File Details (F9)")
            .ToolTip1.SetToolTip(.btnEditCrop, "Edit Encroachment Details (F10)")
            .Show()
            .BringToFront()
        End With

    End Sub
    Private Sub mnuPunchai_Click(sender As Object, e As EventArgs) Handles mnuPunchai.Click
        frmWait.sTask = "pdf"
        frmWait.iD_Adangal = 1

        ' i_Vol is 1 when the second Punchai item is visible, and 0 otherwise. i_SFNo comes from
        ' the Tag set by InitMenu; an unset Tag converts to 0 through CInt.
        frmWait.i_Vol = CByte(IIf((mnuPunchaii.Visibility = Telerik.WinControls.ElementVisibility.Visible), 1, 0))
        frmWait.i_SFNo = CInt(mnuPunchai.Tag)

        frmWait.ShowDialog()
    End Sub
End Class
