Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports OfficeOpenXml
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' Jobs of the main window run as a user runs them, on a village made and opened through the village
' set-up (Village.vb) and on data entered here: rain entry, 10 Part 2, backup, the update check,
' licence/about, the launchers (web site, PDF preview, calculator, notepad), exit, and the duplicates
' of an A-Register import. The launchers reach a recording xdg-open (and calculator) put first on PATH.
<TestFixture>
Public Class JobsMoreTests

    Private frmMain As FrmMain
    Private sLaunched As String

    <OneTimeSetUp>
    Public Sub OpenVillage()
        Start()
        Make("101", "Puthur", "Salem", "Salem")
        Open("101")
        frmMain = Global.CalroNia.Modern.My.MyProject.Forms.FrmMain
        ' The launchers: the program folder's System32 on PATH (README's start command), and before it
        ' a folder whose xdg-open and xcalc only write down what they were asked to open.
        Dim sBin = Folder & "bin"
        sLaunched = Folder & "launched.txt"
        Directory.CreateDirectory(sBin)
        For Each sName In {"xdg-open", "xcalc"}
            File.WriteAllText(Path.Combine(sBin, sName), "#!/bin/sh" & vbLf & "echo """ & sName & " $*"" >> """ & sLaunched & """" & vbLf)
            Process.Start("chmod", "+x """ & Path.Combine(sBin, sName) & """").WaitForExit()
        Next
        ' The PDF viewer's launcher, which the build puts in the program folder.
        File.Copy(Path.Combine(TestContext.CurrentContext.TestDirectory, "MoonPDF.exe"), Folder & "MoonPDF.exe")
        Process.Start("chmod", "+x """ & Folder & "MoonPDF.exe""").WaitForExit()
        Dim sSys = Path.Combine(TestContext.CurrentContext.TestDirectory, "System32")
        Environment.SetEnvironmentVariable("PATH", sBin & ":" & sSys & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    <Test>
    Public Sub RainEntrySavesTheDayAndReadsItBack()
        Dim dDay As New Date(Now.Year, Now.Month, 25)
        Dim sRem As String = "", sDesc As String = "", sOther As String = Nothing
        Dim lTexts = Reply(Sub() frmMain.mnuRainEntry.PerformClick(),
                           Sub(frm As FrmRainFall)
                               frm.dtMonth.SelectedDate = dDay
                               frm.txtRem.Text = "12 mm"
                               frm.txtDesc.Text = "Normal"
                               frm.cmdSave.PerformClick()
                               ' Another day shows none; the saved day shows its entry again.
                               frm.dtMonth.SelectedDate = dDay.AddDays(-1)
                               sOther = frm.txtRem.Text
                               frm.dtMonth.SelectedDate = dDay
                               sRem = frm.txtRem.Text
                               sDesc = frm.txtDesc.Text
                               frm.cmdExit.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ..."}))
        Assert.That(sOther, [Is].EqualTo(""))
        Assert.That(sRem & "|" & sDesc, [Is].EqualTo("12 mm|Normal"))
        Assert.That(Value("Select Remarks & '|' & RainDesc from Tbl_Rain Where RainDate = " & cGen.TrimD(CStr(dDay), True, False)), [Is].EqualTo("12 mm|Normal"))
    End Sub

    <Test>
    Public Sub TenPart2ListsThePattasAndExportsThem()
        ' Two fields entered by hand, with their pattas, and no A-Register; opening a village builds
        ' Tbl_10Part2 from them.
        Exec("Delete from OnlineData")
        Exec("Delete from Tbl_Adangal")
        Exec("Delete from Tbl_Patta")
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('12', 12, 'Raman'), ('14', 14, 'Selvi')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, Manual_Entry) Values (21, '21', '1', '21/1', 1, 1.25, 4.5, '12', TRUE), (22, '22', '', '22', 2, 0.75, 2, '14', TRUE)")
        Update_10Part2_Live()

        frmMain.btn10Part2.PerformClick()
        Dim frm As frm10Part2 = Global.CalroNia.Modern.My.MyProject.Forms.frm10Part2
        Assert.That(frm.Visible And frm.MdiParent Is frmMain, [Is].True)
        Dim lRows = frm.grdChitta.Rows.Cast(Of GridViewRowInfo).Select(Function(r) r.Cells("PattaNo").Value & "|" & r.Cells("OwnerName").Value & "|" & r.Cells("PunchaiExt").Value & "|" & r.Cells("NanchaiValue").Value & "|" & r.Cells("Roundedd").Value).ToList()
        Assert.That(lRows, [Is].EqualTo({"12|Raman|1.25|0|7", "14|Selvi|0|9|9"}))

        Dim lTexts = Reply(Of frmWait)(AddressOf frm.btn10Part2.PerformClick, Sub(w) w.cmdStart.PerformClick())
        Assert.That(lTexts, [Is].EqualTo({"Trial Version" & vbCrLf & "Only 20 Records of 10-Part-2 Details Exported Successfully !"}))
        Dim sFile = Folder & "Exported/Salem/101/" & Fasli & "-10Part2.xlsx"
        Using p As New ExcelPackage(New FileInfo(sFile))
            Dim ws = p.Workbook.Worksheets(1)
            Assert.That(ws.Cells("B5").Text & "|" & ws.Cells("C5").Text & "|" & ws.Cells("B6").Text & "|" & ws.Cells("C6").Text, [Is].EqualTo("12|Raman|14|Selvi"))
            Assert.That({ws.Cells("D5").Value, ws.Cells("E5").Value, ws.Cells("I5").Value, ws.Cells("F6").Value, ws.Cells("G6").Value, ws.Cells("I8").Value}.Select(Function(o) Convert.ToDouble(o)), [Is].EqualTo({1.25, 6.25, 7, 0.75, 9, 16}))
        End Using
        Assert.That(Launched(), Does.Contain("xdg-open " & sFile))
    End Sub

    ''' <summary>
    ''' 10 Part 2 with one patta more each time, until its grid needs the vertical scroll bar: the screen
    ''' comes to rest each time (a grid that repainted for ever kept frmWait's DoEvents, and so the A-Reg
    ''' import, from returning). Past 100 paints the grid is hidden, so that the test fails, not hangs.
    ''' </summary>
    <Test>
    Public Sub TenPart2ComesToRestAtEveryRowCount()
        Exec("Delete from Tbl_10Part2")
        frmMain.btn10Part2.PerformClick()
        Dim frm As frm10Part2 = Global.CalroNia.Modern.My.MyProject.Forms.frm10Part2
        Dim grd As DataGridView = frm.grdChitta, iPaints = 0
        AddHandler grd.Paint, Sub()
                                  iPaints += 1
                                  If iPaints > 100 Then grd.Visible = False
                              End Sub
        Try
            For n = 1 To 40
                Exec("Insert Into Tbl_10Part2 (Patta_No, PattaNo, OwnerName, TotalExt) Values (" & n & ", '" & n & "', 'Raman', 1)")
                frm.btnRefresh.PerformClick()
                iPaints = 0
                Application.DoEvents()
                Assert.That(iPaints, [Is].LessThan(100), n & " pattas")
                If grd.Controls.OfType(Of VScrollBar).Single().Visible Then Exit Sub
            Next
            Assert.Fail("40 pattas need no scroll bar")
        Finally
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub AdangalListShowsEachButtonBesideTheTitle()
        frmMain.mnuAdangalList.PerformClick()
        Dim frm As frmAdangalView = Global.CalroNia.Modern.My.MyProject.Forms.frmAdangalView
        Dim lShown = frm.Panel1.Controls.Cast(Of Control).Where(Function(c) c.Visible).ToList()
        frm.Close()
        For Each ctl In lShown
            Assert.That(lShown.Where(Function(c) c IsNot ctl AndAlso c.Bounds.IntersectsWith(ctl.Bounds)).Select(Function(c) c.Name), [Is].Empty, ctl.Name)
            Assert.That(ctl.Left >= 0 And ctl.Right <= frm.Panel1.Width, [Is].True, ctl.Name)
        Next
    End Sub

    <Test>
    Public Sub BackupZipsTheDatabaseTheSettingsAndTheUsers()
        Dim sDir = Folder & "Backup/Salem/101"
        If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
        Assert.That(Answer(AddressOf frmMain.btnBackup.PerformClick), [Is].EqualTo({"Backup created successfully !"}))
        Dim sZip = Directory.GetFiles(sDir, "101_*.zip").Single()
        Using z = IO.Compression.ZipFile.OpenRead(sZip)
            Assert.That(z.Entries.Select(Function(e) e.FullName), [Is].EquivalentTo({Fasli & "_VillAccts.mdb", "Config.ini", "admin.mdb"}))
            Assert.That(z.GetEntry("Config.ini").Length, [Is].EqualTo(New FileInfo(Folder & "Config.ini").Length))
        End Using
    End Sub

    <Test, Order(1)>
    Public Sub UpdateCheckOfflineWarnsAndGoesOn()
        ' Nothing answers at the OnlineCheckUrl setting (127.0.0.1): the Update button warns twice.
        Dim lTexts = Boxes(AddressOf frmMain.btnUpd.PerformClick)
        Assert.That(lTexts, [Is].EqualTo({"Make sure Internet Connecion is Available now !", "Please check Internet Connection !!!"}))
        Assert.That(Application.OpenForms.OfType(Of frmWorking).Any(), [Is].False)
        ' The check after a village opens keeps waiting for a connection, silently.
        Assert.That(Boxes(Sub() Tick(frmMain.Timer1)), [Is].Empty)
        ' (Runs first: the online check below switches the timer off.)
        Assert.That(frmMain.Timer1.Enabled And frmMain.Visible, [Is].True)
    End Sub

    <Test>
    Public Sub UpdateCheckOnlineReportsNoUpdate()
        ' A page on this machine answers the online check; the update server (its stand-in) has no update.
        Dim iPort = 48000 + New Random().Next(1000)
        Using oWeb As New Net.HttpListener
            oWeb.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
            oWeb.Start()
            oWeb.BeginGetContext(Sub(ar) Serve(oWeb, ar), Nothing)
            ' The online check's address (the OnlineCheckUrl setting) is answered by this page.
            Net.WebRequest.RegisterPrefix(Configuration.ConfigurationManager.AppSettings("OnlineCheckUrl"), New LocalPage)
            LocalPage.sAnswerAt = "http://127.0.0.1:" & iPort & "/"
            Try
                Dim blnExit As Boolean = True
                Dim lTexts = Reply(Of frmWorking)(Sub() Tick(frmMain.Timer1), Sub(frm) blnExit = frm.cmdExit.Visible)
                Assert.That(lTexts, [Is].EqualTo({"There is no update available. Please try again later."}))
                Assert.That(blnExit, [Is].False)
                Assert.That(frmMain.Timer1.Enabled, [Is].False)
                Assert.That(Boxes(AddressOf frmMain.btnUpd.PerformClick), [Is].EqualTo({"There is no update available. Please try again later."}))
                Assert.That(frmMain.Visible, [Is].True)
            Finally
                LocalPage.sAnswerAt = Nothing
            End Try
        End Using
    End Sub

    <Test>
    Public Sub LicenceAndAboutOpenFromTheMainWindow()
        Dim sLic As String = "", blnLicButtons As Boolean, sCode As String = ""
        Dim lTexts = Reply(Of frmAbout)(AddressOf frmMain.btnAbout.PerformClick,
                                         Sub(frm)
                                             sLic = frm.Text
                                             blnLicButtons = frm.cmdReqLic.Visible And frm.cmdRecvLic.Visible And frm.cmdReg.Visible And frm.pnlLic.Visible
                                             ' The request goes to the licence server (its stand-in refuses).
                                             frm.cmdReqLic.PerformClick()
                                             sCode = frm.txtCode.Text
                                             frm.cmdExit.PerformClick()
                                         End Sub)
        Assert.That(sLic, [Is].EqualTo("CalroNia Software - " & If(Environment.Is64BitProcess, "64", "32") & "Bit - License"))
        Assert.That(blnLicButtons, [Is].True)
        Assert.That(sCode, [Is].Not.Empty)
        Assert.That(lTexts, [Is].EqualTo({"License Server did not accept the Request !" & vbNewLine & vbNewLine & "Please send the Activation Code to the Software Publisher."}))

        Dim sAbout As String = "", blnLic As Boolean = True
        Reply(Of frmAbout)(AddressOf frmMain.CalroNiaToolStripMenuItem.PerformClick,
                           Sub(frm)
                               sAbout = frm.Text & "|" & frm.lblName.Text
                               blnLic = frm.cmdReqLic.Visible Or frm.pnlLic.Visible
                               frm.cmdExit.PerformClick()
                           End Sub)
        Assert.That(sAbout, [Is].EqualTo("About CalroNia Software - " & If(Environment.Is64BitProcess, "64", "32") & "Bit|" & cGen.AppName))
        Assert.That(blnLic, [Is].False)
    End Sub

    <Test>
    Public Sub LaunchersOpenTheWebsiteThePdfTheCalculatorAndNotepad()
        Launched()
        frmMain.btnWeb.PerformClick()
        Assert.That(Launched(), [Is].EqualTo("xdg-open https://www.landrecords.example" & vbLf))

        Dim sPdf = Folder & "PDFs/Sample.pdf"
        File.WriteAllText(sPdf, "%PDF-1.4")
        Assert.That(Drive(AddressOf frmMain.btnPreview.PerformClick, New Dictionary(Of String, Action(Of Form)) From {{"DialogForm", ChooseFile(sPdf)}}), [Is].Empty)
        Assert.That(Launched(), [Is].EqualTo("xdg-open " & sPdf & vbLf))

        frmMain.btnCalc.PerformClick()
        Assert.That(Launched(), [Is].EqualTo("xcalc " & vbLf))

        frmMain.NotepadToolStripMenuItem.PerformClick()
        Assert.That(Launched(), Does.Match("^xdg-open .*/Untitled-[0-9]+\.txt\n$"))
    End Sub

    <Test>
    Public Sub ExitAsksFirstAndBacksUpWhenSet()
        Assert.That(Answer(AddressOf frmMain.ExitToolStripMenuItem.PerformClick, DialogResult.No), [Is].EqualTo({"Are you sure to Exit CalroNia Modern Software ?"}))
        Assert.That(frmMain.Visible And Not frmMain.IsDisposed, [Is].True)
        ' Yes ends the program (AppClose calls End); before that the close makes the automatic backup
        ' when [DB] AutoBackup is set: this is that backup, as the close handler asks for it.
        cIni.IniSave(sINI, "DB", "AutoBackup", "1")
        cIni.IniSave(sINI, "DB", "ShowBackupFolder", "1")
        Dim sDir = Folder & "Backup/Salem/101"
        If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
        Launched()
        Assert.That(Answer(Sub() GetType(FrmMain).GetMethod("Backup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmMain, {False, True, True})), [Is].Empty)
        Using z = IO.Compression.ZipFile.OpenRead(Directory.GetFiles(sDir, "101_*.zip").Single())
            Assert.That(z.Entries.Count, [Is].EqualTo(3))
        End Using
        ' The automatic backup does not open the backup folder.
        Assert.That(Launched(), [Is].Empty)
    End Sub

    <Test>
    Public Sub DuplicatesOfAnARegisterImportAreListedAndDeleted()
        ' A rural A-Register file in which survey number 12/1A comes twice.
        Dim sXlsx = Folder & "PUTHUR-ARegR-1.xlsx", sFile = Folder & "PUTHUR-ARegR-1.dvao"
        Using p As New ExcelPackage(New FileInfo(sXlsx))
            Dim ws = p.Workbook.Worksheets.Add("AReg_New")
            Dim oRows = {New Object() {"E_SFNo", "E_SubDiv", "E_SF_No", "E_LandType", "E_Poromboke", "E_PattaNo", "E_PattaName", "E_Ext", "E_Theervai", "E_OrdNo", "E_LType", "E_Source"},
                         New Object() {"12", "1A", "12/1A", "புன்செய்", "", "7", "முருகன்", 1.25, 3.5, 1, 1, ""},
                         New Object() {"12", "1A", "12/1A", "புன்செய்", "", "9", "வேலன்", 1.5, 3.5, 2, 1, ""},
                         New Object() {"13", "2", "13/2", "நன்செய்", "", "8", "வள்ளி", 0.8, 4.2, 3, 2, "A1"}}
            For r = 0 To oRows.Length - 1
                For c = 0 To oRows(r).Length - 1
                    ws.Cells(r + 1, c + 1).Value = oRows(r)(c)
                Next
            Next
            p.Save()
        End Using
        Assert.That(New lanbeTra.clsLic().Encrypt_Decrypt_File(sXlsx, sFile, True), [Is].True)

        Dim lListed As New List(Of String), lLeft As New List(Of String), blnDel As Boolean = True
        Dim lTexts = Drive(AddressOf frmMain.mnuImportARegLand.PerformClick, New Dictionary(Of String, Action(Of Form)) From {
                           {"DialogForm", ChooseFile(sFile)},
                           {"frmWait", Sub(w) DirectCast(w, frmWait).cmdStart.PerformClick()},
                           {"FrmDup", Sub(f)
                                          Dim frm = DirectCast(f, FrmDup)
                                          lListed.AddRange(frm.grdDet.Rows.Cast(Of GridViewRowInfo).Select(Function(r) CStr(r.Cells("SF_No").Value & "|" & r.Cells("PattaNo").Value)))
                                          frm.grdDet.CurrentRow = frm.grdDet.Rows(1)
                                          frm.btnDel.PerformClick()
                                          lLeft.AddRange(frm.grdDet.Rows.Cast(Of GridViewRowInfo).Select(Function(r) CStr(r.Cells("SF_No").Value)))
                                          blnDel = frm.btnDel.Visible
                                          frm.Close()
                                      End Sub}})
        Assert.That(lListed, [Is].EqualTo({"12/1A|7", "12/1A|9"}), String.Join(" / ", lTexts))
        Assert.That(lLeft, [Is].Empty)
        Assert.That(blnDel, [Is].False)
        Assert.That(lTexts.First(), Does.Match("^Duplicate Entry of IDX - [0-9]+ Deleted Successfully !$"))
        Assert.That(lTexts, Has.Some.Contains("A-Reg Imported Successfully"))
        Assert.That(Value("Select Count(*) from OnlineData Where E_SF_No = '12/1A'") & "|" & Value("Select E_PattaNo from OnlineData Where E_SF_No = '12/1A'"), [Is].EqualTo("1|7"))
    End Sub

    ''' <summary>Sends the requests for an address to another one on this machine, while sAnswerAt is set.</summary>
    Private Class LocalPage
        Implements Net.IWebRequestCreate
        Public Shared sAnswerAt As String

        Public Function Create(ByVal uri As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
            Return Net.WebRequest.CreateDefault(If(sAnswerAt Is Nothing, uri, New Uri(sAnswerAt)))
        End Function
    End Class

    ''' <summary>Answers each request with an empty page.</summary>
    Private Sub Serve(ByVal oWeb As Net.HttpListener, ByVal ar As IAsyncResult)
        Try
            oWeb.EndGetContext(ar).Response.Close()
            oWeb.BeginGetContext(Sub(a) Serve(oWeb, a), Nothing)
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    ''' <summary>One tick of a timer, as its interval ending gives it.</summary>
    Private Sub Tick(ByVal tmr As Timer)
        GetType(Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tmr, {EventArgs.Empty})
    End Sub

    ''' <summary>What the launchers asked xdg-open (or the calculator) to open, one line each; the record is emptied.</summary>
    Private Function Launched() As String
        Dim tEnd = Now.AddSeconds(5)
        While Not File.Exists(sLaunched) AndAlso Now < tEnd
            Threading.Thread.Sleep(50)
        End While
        If Not File.Exists(sLaunched) Then Return ""
        Threading.Thread.Sleep(100)
        Dim sText = File.ReadAllText(sLaunched)
        File.Delete(sLaunched)
        Return sText
    End Function

    ''' <summary>Drive with no dialog: answers the message boxes only.</summary>
    Private Function Boxes(ByVal opener As Action) As List(Of String)
        Return Drive(opener, New Dictionary(Of String, Action(Of Form)))
    End Function

    ''' <summary>Drive with one dialog, of type T.</summary>
    Private Function Reply(Of T As Form)(ByVal opener As Action, ByVal inside As Action(Of T), Optional ByVal answerWith As DialogResult = DialogResult.OK) As List(Of String)
        Return Drive(opener, New Dictionary(Of String, Action(Of Form)) From {{GetType(T).Name, Sub(f) inside(DirectCast(f, T))}}, answerWith)
    End Function

    ''' <summary>
    ''' Runs a step; each dialog it opens whose type is named in steps gets its step once it is shown
    ''' (once per name), and every message box (MsgBox and the program's Tamil FrmMsgbox) is answered
    ''' with answerWith (FrmMsgbox with Yes), as UI.Answer does. Returns the boxes' texts.
    ''' </summary>
    Private Function Drive(ByVal opener As Action, ByVal steps As Dictionary(Of String, Action(Of Form)), Optional ByVal answerWith As DialogResult = DialogResult.OK) As List(Of String)
        Dim lTexts As New List(Of String), oError As Exception = Nothing
        ' Two timers: a timer's tick does not come again while it runs, and the steps show boxes.
        Dim tmrBox As New Timer With {.Interval = 50}, tmrStep As New Timer With {.Interval = 50}
        Dim lAnswered As New List(Of Form)
        AddHandler tmrBox.Tick, Sub()
                                    For Each oBox In Application.OpenForms.OfType(Of FrmMsgbox).Where(Function(f) f.Visible).ToList()
                                        lTexts.Add(oBox.Msg.Text)
                                        oBox.cmdYes.PerformClick()
                                    Next
                                    ' A message box shown by a worker thread (frmWorking's check) is answered on
                                    ' that thread.
                                    For Each oBox In Application.OpenForms.Cast(Of Form).ToList().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso Not lAnswered.Contains(f))
                                        lAnswered.Add(oBox)
                                        lTexts.Add(CStr(oBox.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oBox)))
                                        If oBox.InvokeRequired Then oBox.BeginInvoke(Sub() oBox.DialogResult = answerWith) Else oBox.DialogResult = answerWith
                                    Next
                                End Sub
        AddHandler tmrStep.Tick, Sub()
                                     Dim frm = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso steps.ContainsKey(f.GetType().Name))
                                     If frm Is Nothing Then Exit Sub
                                     Dim oStep = steps(frm.GetType().Name)
                                     steps.Remove(frm.GetType().Name)
                                     ' Run after the tick, so that the dialogs this step opens get theirs. A step
                                     ' that fails closes its dialog; the test fails with its error.
                                     frm.BeginInvoke(Sub()
                                                         Try
                                                             oStep(frm)
                                                         Catch ex As Exception
                                                             oError = ex
                                                             frm.Close()
                                                         End Try
                                                     End Sub)
                                 End Sub
        tmrBox.Start()
        tmrStep.Start()
        Try
            opener()
        Finally
            tmrBox.Dispose()
            tmrStep.Dispose()
        End Try
        If oError IsNot Nothing Then Throw New Exception("A dialog's step failed", oError)
        Return lTexts
    End Function

    ''' <summary>A step for the open-file dialog: types the file's name and presses Open.</summary>
    Private Function ChooseFile(ByVal sFile As String) As Action(Of Form)
        Return Sub(dlg)
                   dlg.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                   dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>A day without an entry, chosen after a day with a description, shows no description to be saved under it.</summary>
    <Test>
    Public Sub RainEntryShowsNoDescriptionForADayWithoutEntry()
        Dim dDay As New Date(Now.Year, Now.Month, 25)
        Dim sDesc As String = Nothing
        Reply(Sub() frmMain.mnuRainEntry.PerformClick(),
              Sub(frm As FrmRainFall)
                  frm.dtMonth.SelectedDate = dDay
                  frm.txtRem.Text = "12 mm"
                  frm.txtDesc.Text = "Normal"
                  frm.cmdSave.PerformClick()
                  frm.dtMonth.SelectedDate = dDay.AddDays(1)
                  sDesc = frm.txtDesc.Text
                  frm.cmdExit.PerformClick()
              End Sub)
        Assert.That(sDesc, [Is].EqualTo(""))
    End Sub

    ''' <summary>A backup while the village's database file is missing writes no archive and says so.</summary>
    <Test>
    Public Sub BackupOfAMissingDatabaseIsReportedUnsuccessful()
        Dim sDB = dbFile
        dbFile = Folder & "Missing.mdb"
        Try
            Assert.That(Answer(Sub() GetType(FrmMain).GetMethod("Backup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmMain, {True, True, True})), [Is].EqualTo({"Backup Unsuccessful !"}))
        Finally
            dbFile = sDB
        End Try
    End Sub

End Class
