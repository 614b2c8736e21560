' Builds one throwaway village workspace for the whole fixture, then drives the program's forms
' through their handlers. Templates and Config.ini are copied from the source tree, the database
' is loaded through the sqlite3 shell from the shipped SQL, and the program's module globals are
' set by reflection. RunDialog pairs each step with timers that poll Application.OpenForms, so a
' test's callback acts on a modal form while the step is blocked showing it. The tests share one
' database and connection, so rows a test adds stay for later tests unless it deletes them, as the
' Agri test does in its Finally.
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports NUnit.Framework
Imports CalroNia.Modern
Imports Telerik.WinControls.UI

' The master and side forms (master lists, irusal dates, Chitta list, licence window, Tamil keyboard),
' each opened from its caller in the program as a user opens it, on a village database made from the
' shipped schema. Every message box is answered; the steps inside a dialog run from a timer.
<TestFixture>
Public Class MissingFormsTests

    ''' <summary>
    ''' Reflection lookups for the program's module, its default forms and its non-public handlers
    ''' all start from this assembly.
    ''' </summary>
    Private ReadOnly oApp As Assembly = GetType(FrmMain).Assembly
    Private sWork As String
    ''' <summary>
    ''' Keeps the proxy in force before the fixture so teardown can put it back.
    ''' </summary>
    Private oProxy As Net.IWebProxy

    <OneTimeSetUp>
    Public Sub OpenVillage()
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        ' Walks up from the test output folder to the folder holding the solution file, the base
        ' for every source path below.
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Dim sSrc = IO.Path.Combine(sRoot, "001_CalroNiaModern", "src")
        ' A GUID-named temp folder keeps runs apart. It becomes the program's AppPath, so exported
        ' files land inside it and go with it at teardown.
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "MissingFormsTests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(sWork, "Template"))
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(sSrc, "Template"))
            IO.File.Copy(f, IO.Path.Combine(sWork, "Template", IO.Path.GetFileName(f)))
        Next
        IO.File.Copy(IO.Path.Combine(sSrc, "Config.ini"), IO.Path.Combine(sWork, "Config.ini"))
        ' APPDATA points into the workspace so anything the program keeps per user is removed with
        ' it.
        Environment.SetEnvironmentVariable("APPDATA", IO.Path.Combine(sWork, "AppData"))
        ' The program shows a finished file with explorer.exe; here that is a command that does nothing.
        Dim sBin = IO.Path.Combine(sWork, "bin")
        IO.Directory.CreateDirectory(sBin)
        IO.File.WriteAllText(IO.Path.Combine(sBin, "explorer.exe"), "#!/bin/sh" & vbLf & "exit 0" & vbLf)
        Process.Start("chmod", "+x """ & IO.Path.Combine(sBin, "explorer.exe") & """").WaitForExit()
        ' Putting sBin first on PATH makes this script the explorer.exe that gets found.
        Environment.SetEnvironmentVariable("PATH", sBin & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        ' The licence check asks whether the internet is on; the question goes to a closed local port.
        oProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")

        Dim sDB = IO.Path.Combine(sWork, "1436_VillAccts.mdb")
        ' -bail stops sqlite3 at the first failing statement. The schema goes in on standard
        ' input, and closing it ends the session, so WaitForExit returns once the file is written.
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sDB & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sSrc, "Data", "Data.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        ' AppPath is the workspace, so the Exported folder checked in the Chitta test is built
        ' under it. The connection string points the data layer at the sqlite file made above.
        SetGlobal("cGen", New lanbeTra.clsGen With {.AppPath = sWork & "/", .AppName = "CalroNia Test", .AppComp = "CalroNia", .AppVer = "1.0.0.0"})
        SetGlobal("cDB", New lanbeTra.clsDB With {.ConnectionString = "Data Source=" & sDB & ";Password="})
        ' Exec, Scalar and Hamlets all pass this one connection to cDB; teardown disposes it.
        SetGlobal("CN", JetSqlite.JetSqliteFactory.Instance.CreateConnection())
        SetGlobal("cIni", New lanbeTra.clsINI)
        SetGlobal("sINI", IO.Path.Combine(sWork, "Config.ini"))
        SetGlobal("dbFile", sDB)
        SetGlobal("dbPWD", "")
        SetGlobal("Fasli", "1436")
        SetGlobal("VillCode", "101")
        ' VillCode and VillNo must match the Tbl_Vill row written at the end of setup and the
        ' licence test's query.
        SetGlobal("VillNo", 1)
        SetGlobal("VillNameWithCode", "Puthur")
        SetGlobal("VillNameE", "Puthur")
        SetGlobal("TalukE", "Taluk1")
        SetGlobal("Taluk", "Taluk1")
        SetGlobal("District", "District1")
        SetGlobal("DistrictE", "District1")
        SetGlobal("FullVer", "1")
        ' Starts unlicensed; the licence test checks that a stored bad key leaves it False.
        SetGlobal("blnLicensed", False)
        SetGlobal("softBackColor", Color.SkyBlue)
        ' The schema steps of a new Fasli and the saved queries, as the connect runs them.
        Answer(Sub()
                   ' Both are found by reflection because neither is public, and they run inside
                   ' Answer so any message box they raise is taken.
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("RunPref_1430", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Nothing, {False})
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("Create_Queries", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
               End Sub)
        ' The village's row, as the village set-up and the connect leave it.
        Exec("Update Tbl_Vill Set VillCode = '101', VillNo = 1, Active = 1, LicenseCode = '', LicenseFrom = " & TrimD(Today.AddDays(-1)) & ", LicenseTo = " & TrimD(Today.AddYears(1)))
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveVillage()
        ' Restores the proxy and releases the connection before deleting the workspace, whose
        ' database file the connection has open.
        Net.WebRequest.DefaultWebProxy = oProxy
        CType(GetGlobal("CN"), IDisposable).Dispose()
        IO.Directory.Delete(sWork, True)
    End Sub

    <Test>
    Public Sub HamletListAddsEditsAndDeletesRows()
        Dim lSnaps As New List(Of String)
        Dim blnDone As Boolean = False
        RunFromMain("mnuVill_Click", Sub(frm)
                                         ' The timer keeps firing while the form is open. blnDone
                                         ' makes the steps run once, on the first frmMaster seen.
                                         If blnDone OrElse Not TypeOf frm Is frmMaster Then Exit Sub
                                         blnDone = True
                                         Dim grd = UI.Find(Of RadGridView)(frm, "grdDet")
                                         UI.Find(Of Button)(frm, "cmdNew").PerformClick()
                                         ' Column 1 is the name; the new row's code comes from the
                                         ' program, and the snapshot shows it as 2.
                                         grd.CurrentRow.Cells(1).Value = "Kuppam"
                                         UI.Find(Of Button)(frm, "cmdSave").PerformClick()
                                         lSnaps.Add(Hamlets())
                                         ' Before each edit and delete, the row is found again by
                                         ' its name rather than by position.
                                         grd.CurrentRow = grd.Rows.Cast(Of GridViewRowInfo).First(Function(r) CStr(r.Cells(1).Value) = "Kuppam")
                                         grd.CurrentRow.Cells(1).Value = "Kuppam North"
                                         UI.Find(Of Button)(frm, "cmdSave").PerformClick()
                                         lSnaps.Add(Hamlets())
                                         grd.CurrentRow = grd.Rows.Cast(Of GridViewRowInfo).First(Function(r) CStr(r.Cells(1).Value) = "Kuppam North")
                                         UI.Find(Of Button)(frm, "cmdDel").PerformClick()
                                         ' Save follows Delete, and the snapshot taken after it
                                         ' has only the hamlet that was there before the test.
                                         UI.Find(Of Button)(frm, "cmdSave").PerformClick()
                                         lSnaps.Add(Hamlets())
                                         UI.Find(Of Button)(frm, "cmdExit").PerformClick()
                                     End Sub)

        ' Snapshots after add, rename and delete; the row with code 1 existed before the test and
        ' stays untouched.
        Assert.That(lSnaps, [Is].EqualTo({"1 fpuhkk;|2 Kuppam", "1 fpuhkk;|2 Kuppam North", "1 fpuhkk;"}))
    End Sub

    <Test>
    Public Sub IrusalDateIsSavedAndListedInBills()
        Dim blnDone As Boolean = False
        RunFromMain("mnuDates_Click", Sub(frm)
                                          If blnDone OrElse Not TypeOf frm Is frmThandalDates Then Exit Sub
                                          blnDone = True
                                          UI.Find(Of DateTimePicker)(frm, "dtDate").Value = New Date(2027, 7, 15)
                                          UI.Find(Of Button)(frm, "cmdNew").PerformClick()
                                          UI.Find(Of Button)(frm, "cmdSave").PerformClick()
                                          UI.Find(Of Button)(frm, "cmdExit").PerformClick()
                                      End Sub)

        ' The saved row is looked up by its date through TrimD, so the SQL literal matches how the
        ' program writes dates.
        Assert.That(Val(Scalar("Select TNo from Tbl_Thandal_Mst Where TDate = " & TrimD(New Date(2027, 7, 15)))), [Is].EqualTo(13))
        Dim fBills As New frmBills
        ' The bills form fills cboDate as it shows, so Show runs inside Answer. Each item is a
        ' DataRowView whose TDate column is read back.
        Answer(Sub() fBills.Show())
        Dim cbo = UI.Find(Of ComboBox)(fBills, "cboDate")
        Dim lDates = Enumerable.Range(0, cbo.Items.Count).Select(Function(i) CDate(CType(cbo.Items(i), DataRowView)("TDate"))).ToList()
        fBills.Close()
        Assert.That(lDates, Has.Member(New Date(2027, 7, 15)))
    End Sub

    <Test>
    Public Sub ChittaListIsFilledAndExportedToPdf()
        ' Two owners on patta 12, one on patta 14, and one land row for patta 12. The row count,
        ' the order and the PDF checks below depend on these.
        Exec("Insert Into OnlineChitta (C_PattaNo, C_OrdNo, C_RelationName, C_OwnerName, C_RelCode, C_GenCode, C_SeqNo) Values ('12', 1, '', 'Raman', 0, 1, 1)")
        Exec("Insert Into OnlineChitta (C_PattaNo, C_OrdNo, C_RelationName, C_OwnerName, C_RelCode, C_GenCode, C_SeqNo) Values ('12', 2, 'Raman', 'Selvi', 2, 2, 2)")
        Exec("Insert Into OnlineChitta (C_PattaNo, C_OrdNo, C_RelationName, C_OwnerName, C_RelCode, C_GenCode, C_SeqNo) Values ('14', 1, '', 'Kumar', 0, 1, 3)")
        Exec("Insert Into OnlineData (E_SFNo, E_SubDiv, E_SF_No, E_PattaNo, E_PattaName, E_Ext, E_Theervai, E_LType) Values ('5', '1', '5/1', '12', 'Raman', 0.5, 2.25, 1)")

        Dim oMain = DefaultForm("FrmMain")
        ' The handler opens the list as an MDI child of the main window's default instance, as the
        ' next assertion checks.
        Answer(Sub() GetType(FrmMain).GetMethod("btnChitta_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {Nothing, EventArgs.Empty}))
        Dim fList = CType(DefaultForm("FrmChittaDet"), FrmChittaDet)
        Assert.That(fList.MdiParent, [Is].SameAs(oMain))
        ' The main window is not shown here, so its MDI child does not load; Refresh fills the list as Load does.
        Answer(Sub() UI.Find(Of RadButton)(fList, "btnRefresh").PerformClick())
        Dim grd = UI.Find(Of RadGridView)(fList, "grdChitta")
        Assert.That(grd.RowCount, [Is].EqualTo(3))
        Assert.That(grd.Rows.Cast(Of GridViewRowInfo).Select(Function(r) CStr(r.Cells("PattaNo").Value)), [Is].EqualTo({"12", "12", "14"}))

        ' Rows 0 and 2 are the first owner of patta 12 and patta 14. With Ticked Pattas checked,
        ' the ticks choose the pattas to export.
        grd.Rows(0).Cells("select").Value = True
        grd.Rows(2).Cells("select").Value = True
        Dim blnStarted As Boolean = False
        Dim msgs = RunDialog(Sub() GetType(FrmChittaDet).GetMethod("btnExport_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(fList, {Nothing, EventArgs.Empty}),
                             Sub(frm)
                                 ' frmWait is acted on even while hidden, because RunDialog's form
                                 ' timer passes it on whatever its Visible state.
                                 If blnStarted OrElse Not TypeOf frm Is frmWait Then Exit Sub
                                 blnStarted = True
                                 ' Its owner, the list, is hidden with the main window, so Start is pressed through its handler.
                                 GetType(frmWait).GetMethod("cmdStart_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {Nothing, EventArgs.Empty})
                             End Sub)
        fList.Close()

        ' The path is built under AppPath from the taluk and village code globals, and the file
        ' name carries the VillNo and Fasli values set in setup.
        Dim sPDF = IO.Path.Combine(sWork, "Exported", "Taluk1", "101", "1-1436-Vill-Chitta.PDF")
        Assert.That(msgs, Has.None.Contains("Problem"))
        Assert.That(IO.File.Exists(sPDF), [Is].True, "Chitta PDF")
        Assert.That(New IO.FileInfo(sPDF).Length, [Is].GreaterThan(0))
        ' The two owners of patta 12 are numbered 1 and 2 in column B, ahead of their names.
        Using r As New iTextSharp.text.pdf.PdfReader(sPDF)
            ' Strings shown by page content sit in parentheses. [^(]* forbids any other string in
            ' between, so the four must be drawn one after another.
            Assert.That(Text.Encoding.ASCII.GetString(r.GetPageContent(1)), Does.Match("\(1\)[^(]*\(Raman\)[^(]*\(2\)[^(]*\(Raman\)"))
        End Using
        ' Each patta's page shows the sheet's cells in the same columns: its number beside "Patta No :", the headings and totals.
        Dim lPages = PdfCells(sPDF).Select(Function(l) String.Join(" | ", l.SkipWhile(Function(c) Not c.StartsWith("Patta No :@")).Where(Function(c) Not Regex.IsMatch(c, "^([12]|Raman|Selvi|Kumar|\?+)@")))).ToList()
        Assert.That(lPages(0), Does.Match("^Patta No :@[\d.]+ \| 12@"))
        ' Once the patta number is swapped, page two must equal page one, so both pages share
        ' every cell position, heading and total.
        Assert.That(lPages(0), [Is].EqualTo(lPages(1).Replace(" | 14@", " | 12@")))

        ' With "Ticked Pattas" cleared the grid selects cells: the selected cell of patta 14's row exports that patta alone.
        Answer(Sub() GetType(FrmMain).GetMethod("btnChitta_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {Nothing, EventArgs.Empty}))
        fList = CType(DefaultForm("FrmChittaDet"), FrmChittaDet)
        Answer(Sub() fList.btnRefresh.PerformClick())
        ' With Ticked Pattas cleared, export follows the grid's selected cells. The selection is
        ' cleared first so only the cell in patta 14's row counts.
        fList.chkTicked.Checked = False
        fList.grdChitta.ClearSelection()
        fList.grdChitta.Rows(2).Cells("OwnerNames").IsSelected = True
        blnStarted = False
        msgs = RunDialog(Sub() fList.btnExport.PerformClick(),
                         Sub(frm)
                             If blnStarted OrElse Not TypeOf frm Is frmWait Then Exit Sub
                             blnStarted = True
                             GetType(frmWait).GetMethod("cmdStart_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {Nothing, EventArgs.Empty})
                         End Sub)
        fList.Close()
        Assert.That(msgs, Has.None.Contains("Please").And.None.Contains("Problem"))
        ' Select yields one entry per page, so this expects a single page, overwritten at the same
        ' path, whose patta-number cell is 14.
        Assert.That(PdfCells(sPDF).Select(Function(l) l.SkipWhile(Function(c) Not c.StartsWith("Patta No :@")).ElementAt(1).Split("@"c)(0)), [Is].EqualTo({"14"}))
    End Sub

    <Test>
    Public Sub LicenceKeyTypedInAboutIsStoredAndRefusedByTheCheck()
        Dim blnDone As Boolean = False
        Dim msgs = RunFromMain("btnAbout_Click", Sub(frm)
                                                     If blnDone OrElse Not TypeOf frm Is frmAbout Then Exit Sub
                                                     blnDone = True
                                                     ' The About form must store and confirm even a key
                                                     ' that the later check refuses.
                                                     UI.Find(Of TextBox)(frm, "txtKey").Text = "NOT-A-REAL-KEY-0001"
                                                     UI.Find(Of Button)(frm, "cmdRecvLic").PerformClick()
                                                     UI.Find(Of Button)(frm, "cmdExit").PerformClick()
                                                 End Sub)
        Assert.That(msgs, Has.Some.Contains("License Key saved"))
        ' The key lands on the village's own Tbl_Vill row, identified by the VillCode and VillNo
        ' globals.
        Assert.That(Scalar("Select LicenseCode from Tbl_Vill Where VillCode = '101' and VillNo = 1"), [Is].EqualTo("NOT-A-REAL-KEY-0001"))

        ' The next opening of the village checks the stored key.
        Dim oConfig = DefaultForm("frmConfig")
        ' CheckLicense is called by reflection on frmConfig's default instance. Its verdict shows
        ' both in the blnLicensed global and in frmWelcome's lblTrial text.
        Answer(Sub() GetType(frmConfig).GetMethod("CheckLicense", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oConfig, Nothing))
        Assert.That(GetGlobal("blnLicensed"), [Is].False)
        Assert.That(UI.Find(Of Control)(CType(DefaultForm("frmWelcome"), Form), "lblTrial").Text, [Is].EqualTo("Trial Version"))
    End Sub

    <Test>
    Public Sub TamilKeyboardReturnsItsText()
        Dim fRain As New FrmRainFall
        Dim txtRem = UI.Find(Of TextBox)(fRain, "txtRem")
        ' Seeds the remarks box so the test can check that the keyboard opens with the current
        ' text.
        txtRem.Text = "kio"
        Dim sSeen As String = Nothing
        RunDialog(Sub() GetType(FrmRainFall).GetMethod("btnRemKeys_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(fRain, {Nothing, EventArgs.Empty}),
                  Sub(frm)
                      ' sSeen doubles as the run-once flag: the steps run on the first frmKeyboard
                      ' seen, recording the text it opened with.
                      If sSeen IsNot Nothing OrElse Not TypeOf frm Is frmKeyboard Then Exit Sub
                      sSeen = UI.Find(Of TextBox)(frm, "txtTName").Text
                      UI.Find(Of TextBox)(frm, "txtTName").Text = "kio 12 kp.kP"
                      UI.Find(Of Button)(frm, "cmdOK").PerformClick()
                  End Sub)
        Assert.That(sSeen, [Is].EqualTo("kio"))
        ' OK must copy the edited text back to txtRem unchanged.
        Assert.That(txtRem.Text, [Is].EqualTo("kio 12 kp.kP"))

        ' Cancel leaves the text as it was.
        Dim blnSeen As Boolean = False
        RunDialog(Sub() GetType(FrmRainFall).GetMethod("btnRemKeys_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(fRain, {Nothing, EventArgs.Empty}),
                  Sub(frm)
                      If blnSeen OrElse Not TypeOf frm Is frmKeyboard Then Exit Sub
                      blnSeen = True
                      UI.Find(Of TextBox)(frm, "txtTName").Text = "changed"
                      UI.Find(Of Button)(frm, "cmdCancel").PerformClick()
                  End Sub)
        Assert.That(txtRem.Text, [Is].EqualTo("kio 12 kp.kP"))
        ' The form was created but never shown, so it is disposed directly.
        fRain.Dispose()
    End Sub

    ''' <summary>Code and name of every hamlet, "1 a|2 b".</summary>
    Private Function Hamlets() As String
        ' Ordering by HIdx keeps the snapshot text stable from one save to the next.
        Dim dt = CType(GetGlobal("cDB"), lanbeTra.clsDB).FillData("Select HIdx, HName from Tbl_HVill Order by HIdx", CType(GetGlobal("CN"), Common.DbConnection))
        Return String.Join("|", dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & " " & r(1).ToString()))
    End Function

    ''' <summary>Runs a main-window command, doing the dialog's steps when it shows.</summary>
    Private Function RunFromMain(ByVal sHandler As String, ByVal onShown As Action(Of Form)) As List(Of String)
        Dim oMain = DefaultForm("FrmMain")
        ' Both Public and NonPublic flags are searched, so any main-window handler can be named.
        ' Each gets a null sender and empty event args.
        Return RunDialog(Sub() GetType(FrmMain).GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(oMain, {Nothing, EventArgs.Empty}), onShown)
    End Function

    ''' <summary>
    ''' Runs a step that opens dialogs: each shown form goes to onShown, each Tamil message is
    ''' confirmed, each message box is answered Yes; gives the message boxes' texts. A timer does not
    ''' tick again while its own handler waits in a dialog, so the messages have timers of their own.
    ''' </summary>
    Private Function RunDialog(ByVal stepToRun As Action, ByVal onShown As Action(Of Form)) As List(Of String)
        Dim tmrForms As New Timer With {.Interval = 100}
        Dim tmrTamil As New Timer With {.Interval = 100}
        AddHandler tmrForms.Tick, Sub()
                                      ' OpenForms is copied first because onShown can open or
                                      ' close forms, which would change the collection mid-loop.
                                      For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          ' Message forms are left to the other timer. A frmWait
                                          ' is passed on even when hidden.
                                          If (frm.Visible OrElse TypeOf frm Is frmWait) AndAlso Not TypeOf frm Is FrmMsgbox Then onShown(frm)
                                      Next
                                  End Sub
        AddHandler tmrTamil.Tick, Sub()
                                      For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          ' Setting DialogResult on a modal form closes it, and
                                          ' the caller sees Yes.
                                          If frm.Visible AndAlso TypeOf frm Is FrmMsgbox Then frm.DialogResult = DialogResult.Yes
                                      Next
                                  End Sub
        tmrForms.Start()
        tmrTamil.Start()
        Try
            ' Answer takes the ordinary message boxes with Yes and returns their texts. Finally
            ' disposes both timers so none keeps ticking into later tests.
            Return Answer(stepToRun, DialogResult.Yes)
        Finally
            tmrForms.Dispose()
            tmrTamil.Dispose()
        End Try
    End Function

    ''' <summary>The texts each page of a PDF draws, as "text@x" (x where the text starts), in drawing order.</summary>
    Private Function PdfCells(ByVal sFile As String) As List(Of List(Of String))
        Using r As New iTextSharp.text.pdf.PdfReader(sFile)
            ' For each page, 1-based in PdfReader, the pattern pairs the x of a text-matrix move,
            ' ignoring y, with the one string that follows via Tj, allowing a font switch between
            ' them.
            Return Enumerable.Range(1, r.NumberOfPages).Select(Function(i) Regex.Matches(Text.Encoding.ASCII.GetString(r.GetPageContent(i)), "([\d.]+) [\d.]+ Tm\s+(?:/\S+ \S+ Tf\s+)?\(([^)]*)\)Tj").Cast(Of Match).Select(Function(m) m.Groups(2).Value & "@" & m.Groups(1).Value).ToList()).ToList()
        End Using
    End Function

    ''' <summary>The program's own default instance of a form (My.Forms).</summary>
    Private Function DefaultForm(ByVal sName As String) As Object
        ' My.MyProject.Forms is a non-public shared property. The object it returns has one
        ' property per form, whose getter makes the default instance on first use.
        Dim oForms = oApp.GetType("CalroNia.Modern.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return oForms.GetType().GetProperty(sName).GetValue(oForms)
    End Function

    Private Sub SetGlobal(ByVal sName As String, ByVal oValue As Object)
        ' The globals are public shared fields of modGen, set by name.
        oApp.GetType("CalroNia.Modern.modGen").GetField(sName).SetValue(Nothing, oValue)
    End Sub

    Private Function GetGlobal(ByVal sName As String) As Object
        Return oApp.GetType("CalroNia.Modern.modGen").GetField(sName).GetValue(Nothing)
    End Function

    Private Sub Exec(ByVal sSQL As String)
        ' The SQL is passed as the assertion message so a failing statement is named in the
        ' output.
        Assert.That(CType(GetGlobal("cDB"), lanbeTra.clsDB).ExecuteQuery(sSQL, CType(GetGlobal("CN"), Common.DbConnection)), [Is].True, sSQL)
    End Sub

    Private Function Scalar(ByVal sSQL As String) As Object
        Return CType(GetGlobal("cDB"), lanbeTra.clsDB).GetValueAt(CType(GetGlobal("CN"), Common.DbConnection), sSQL)
    End Function

    Private Function TrimD(ByVal d As Date) As String
        ' Builds the SQL date literal with the same clsGen TrimD the program uses, from the short
        ' date string.
        Return CType(GetGlobal("cGen"), lanbeTra.clsGen).TrimD(d.ToShortDateString())
    End Function

    ''' <summary>
    ''' The Agri Census details of the Chitta list's ticked patta (FrmMultiAgri), with more patta numbers
    ''' typed, among them a range whose ends carry letters: the ticked patta is updated.
    ''' </summary>
    <Test>
    Public Sub AgriCensusTakesTypedPattaNumbersWithLetters()
        ' Patta 21 goes into both the Chitta list and Tbl_Patta, where the Agri code is checked.
        ' The Finally removes both so later tests see the shared database as before.
        Exec("Insert Into OnlineChitta (C_PattaNo, C_OrdNo, C_RelationName, C_OwnerName, C_RelCode, C_GenCode, C_SeqNo) Values ('21', 1, '', 'Murugan', 0, 1, 9)")
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('21', 21, 'Murugan')")
        Try
            Dim oMain = DefaultForm("FrmMain")
            Answer(Sub() GetType(FrmMain).GetMethod("btnChitta_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {Nothing, EventArgs.Empty}))
            Dim fList = CType(DefaultForm("FrmChittaDet"), FrmChittaDet)
            Answer(Sub() fList.btnRefresh.PerformClick())
            fList.grdChitta.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("PattaNo").Value) = "21").Cells("select").Value = True
            Dim oError As Exception = Nothing, blnDone As Boolean = False
            RunDialog(Sub() fList.btnAgri.PerformClick(),
                      Sub(frm)
                          If blnDone OrElse Not TypeOf frm Is FrmMultiAgri Then Exit Sub
                          blnDone = True
                          Dim f = CType(frm, FrmMultiAgri)
                          Try
                              f.chkAgri.Checked = True
                              ' The second Agri entry is expected to store AgriCode 1 on the
                              ' ticked patta.
                              f.cboAgri.SelectedIndex = 1
                              f.chkPatta.Checked = True
                              ' A range whose ends carry letters must save without throwing. Any
                              ' exception is kept in oError so the dialog still closes and the
                              ' test fails on the assertion instead of stopping inside the timer.
                              f.txtPattaNos.Text = "21A-21C"
                              f.cmdSave.PerformClick()
                          Catch ex As Exception
                              oError = ex
                          End Try
                          ' Closing the dialog ends its modal loop so the step in RunDialog can
                          ' return.
                          f.Close()
                      End Sub)
            fList.Close()
            ' blnDone proves the dialog opened and its steps ran.
            Assert.That(blnDone, [Is].True)
            Assert.That(oError, [Is].Null)
            Assert.That(Convert.ToInt32(Scalar("Select AgriCode from Tbl_Patta Where PattaNo = '21'")), [Is].EqualTo(1))
        Finally
            Exec("Delete from OnlineChitta Where C_PattaNo = '21'")
            Exec("Delete from Tbl_Patta Where PattaNo = '21'")
        End Try
    End Sub

End Class
