' Builds a throwaway village database once per fixture by piping the shipped SQL schema through
' the sqlite3 command-line tool into a temp folder. It then points the program's module globals at
' that database through reflection and runs the program's own schema steps. Before each test the
' fixture empties the tables it touches and inserts four survey fields. Each test opens a list
' screen through the main window's click handler, ticks rows, and presses keys, buttons or menu
' items. Drive answers the dialogs and message boxes that a step opens, so the step returns
' instead of blocking, and results are read from the database, the grid cells or the exported
' workbooks.
Imports System.Reflection
Imports NUnit.Framework
Imports OfficeOpenXml
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' The Adangal, A-Register and B-Memo list screen (frmAdangalView), opened as FrmMain opens it, and
' the forms its buttons open, driven as a user drives them on a village made from the shipped schema.
<TestFixture>
Public Class FrmAdangalViewTests

    ''' <summary>
    ''' The program's assembly; its types and members are reached by name through reflection from
    ''' here.
    ''' </summary>
    Private ReadOnly oApp As Assembly = GetType(FrmMain).Assembly
    ''' <summary>
    ''' Per-run folder holding Config.ini, the database and the exports. The GUID in its name keeps
    ''' repeated runs apart, and RemoveVillage deletes the whole folder.
    ''' </summary>
    Private sWork As String
    ''' <summary>
    ''' Where the export tests look for workbooks.
    ''' </summary>
    Private sOut As String

    <OneTimeSetUp>
    Public Sub OpenVillage()
        ' Walks up from the test output folder to the one holding the solution file, so the schema
        ' and Config.ini are found wherever the build puts the tests. If no ancestor has it,
        ' GetDirectoryName returns Nothing at the root and Path.Combine throws, so setup fails
        ' instead of looping.
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Dim sSrc = IO.Path.Combine(sRoot, "001_CalroNiaModern", "src")
        ' The "N" format gives 32 hex digits with no hyphens.
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "FrmAdangalViewTests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sWork)
        ' Only Config.ini is copied; sINI is later pointed at this copy, so the program reads and
        ' writes INI settings inside the temp folder.
        IO.File.Copy(IO.Path.Combine(sSrc, "Config.ini"), IO.Path.Combine(sWork, "Config.ini"))
        ' Opening an exported workbook goes through xdg-open, which finds nothing to start here.
        Environment.SetEnvironmentVariable("BROWSER", "true")

        Dim sDB = IO.Path.Combine(sWork, "1436_VillAccts.mdb")
        ' -bail stops sqlite3 at the first failing statement. The schema goes in on standard
        ' input, which needs UseShellExecute off, and the quotes keep a path with spaces as one
        ' argument.
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sDB & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sSrc, "Data", "Data.sql")))
            ' Closing standard input ends sqlite3's input so it exits; without it WaitForExit
            ' would wait forever. The exit code is not read, so a broken schema shows up only when
            ' a later Exec assertion fails.
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        ' These globals stand in for what FrmMain's start-up would set. ShowMain keeps that
        ' start-up from running, so every global the screens read has to be set here.
        SetGlobal("cGen", New lanbeTra.clsGen With {.AppPath = sWork & "/", .AppName = "CalroNia"})
        ' The empty password matches the empty dbPWD set below.
        SetGlobal("cDB", New lanbeTra.clsDB With {.ConnectionString = "Data Source=" & sDB & ";Password="})
        ' The one connection that Exec, Value and the program all share; RemoveVillage disposes
        ' it.
        SetGlobal("CN", JetSqlite.JetSqliteFactory.Instance.CreateConnection())
        SetGlobal("cIni", New lanbeTra.clsINI)
        SetGlobal("sINI", IO.Path.Combine(sWork, "Config.ini"))
        SetGlobal("dbFile", sDB)
        SetGlobal("dbPWD", "")
        ' The export tests expect file names starting "1-1436-" inside a folder named 101,
        ' matching Fasli, VillNo and VillCode here.
        SetGlobal("Fasli", "1436")
        SetGlobal("VillCode", "101")
        SetGlobal("VillNo", 1)
        SetGlobal("VillNameWithCode", "Puthur")
        SetGlobal("VillNameT", "Puthur")
        SetGlobal("TalukE", "Taluk1")
        SetGlobal("FullVer", "1")
        SetGlobal("blnLicensed", False)
        SetGlobal("softBackColor", Color.SkyBlue)
        ' The schema steps the program runs on every connect (lists, B-Memo master table, the Natham tables).
        Answer(Sub()
                   ' Each method is looked up with the binding flags that match its visibility;
                   ' wrong flags give Nothing and a NullReferenceException. InitPref runs first,
                   ' then RunPref_1430 with False, then Create_Queries.
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("InitPref", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("RunPref_1430", BindingFlags.Static Or BindingFlags.Public).Invoke(Nothing, {False})
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("Create_Queries", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
               End Sub)
        ' The folder name 101 is the VillCode set above.
        sOut = IO.Path.Combine(sWork, "Exported", "101")
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveVillage()
        ' The global is typed Object, so it is cast to IDisposable before disposing.
        CType(GetGlobal("CN"), IDisposable).Dispose()
        ' A recursive delete, so the database, the config copy and every exported workbook go with
        ' it.
        IO.Directory.Delete(sWork, True)
    End Sub

    ''' <summary>
    ''' Three Punchai/Nanchai fields of two pattas, a poromboke field with one encroacher and his house,
    ''' and the A-Register rows of the first two fields.
    ''' </summary>
    <SetUp>
    Public Sub AddFields()
        ' Empties every table the tests write to, so each test starts from the same rows whatever
        ' earlier tests saved. Tbl_Adangal_CropNew and Tbl_BMemo_Mst are here because the crop,
        ' delete and B-Memo tests add rows to them.
        For Each sTbl In {"Tbl_Adangal", "Tbl_Patta", "Tbl_PattaNames", "Tbl_Enc_Det", "Tbl_Struct_Det", "Tbl_Adangal_CropNew", "Tbl_BMemo_Mst", "OnlineData"}
            Exec("Delete from " & sTbl)
        Next
        ' PattaNo is stored as text and Patta_No as a number for the same patta.
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('12', 12, 'Raman'), ('14', 14, 'Selvi')")
        ' Only patta 12 gets an owner-name row, which is the single name the current-row test
        ' expects.
        Exec("Insert Into Tbl_PattaNames (PattaNo, Patta_No, SlNo, OwnerName, RelCode, GenCode, CasteCode) Values ('12', 12, 1, 'Raman', 0, 1, 1)")
        ' Two Punchai fields (LType 1, Theervai 4.5 and 2) and a Nanchai field (LType 2, Theervai
        ' 9). With G_No 5, 21, 22 and 36 the full list is expected in G_No order, not OrdNo order.
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (21, '21', '1', '21/1', 1, 1.25, 4.5, '12', 1, 1)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (22, '22', '', '22', 1, 0.5, 2, '14', 1, 2)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (36, '36', '2A', '36/2A', 2, 0.75, 9, '12', 1, 3)")
        ' The poromboke field: LType 3, empty PattaNo, EncNos 1. Theervai is not given, and the
        ' tests read it back from the grid as "0".
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, LClass, PattaNo, VillNo, OrdNo, EncNos) Values (5, '5', '1', '5/1', 3, 0.5, 1, '', 1, 4, 1)")
        ' Kannan encroaches 5/1; he is the only name expected in the 7 Part 1 export.
        Exec("Insert Into Tbl_Enc_Det (SF_N, SlNo, EncName, Sl_No, BMemo_No) Values ('5/1', 1, 'Kannan', 7, 7)")
        ' One structure of 0.25 on 5/1; the B-Memo list test adds a second one of the same extent.
        Exec("Insert Into Tbl_Struct_Det (SF_N, SlNo, OrdNo, St_ID, St_Ext) Values ('5/1', 1, 1, 1, 0.25)")
        ' A-Register rows only for 21/1 and 36/2A, so the A screen is expected to list exactly
        ' these two.
        Exec("Insert Into OnlineData (E_SFNo, E_SubDiv, E_SF_No, E_LandType, E_PattaNo, E_PattaName, E_Ext, E_Theervai, E_LType) Values ('21', '1', '21/1', 'Punjai', '12', 'Raman', 1.25, 4.5, 1)")
        Exec("Insert Into OnlineData (E_SFNo, E_SubDiv, E_SF_No, E_LandType, E_PattaNo, E_PattaName, E_Ext, E_Theervai, E_LType) Values ('36', '2A', '36/2A', 'Nanjai', '12', 'Raman', 0.75, 9, 2)")
    End Sub

    <TearDown>
    Public Sub CloseScreens()
        ' ToList copies the forms first, because closing one removes it from OpenForms while the
        ' loop runs. FrmMain is left open across tests, so ShowMain only needs to show it once.
        For Each frm In Application.OpenForms.OfType(Of frmAdangalView)().ToList()
            frm.Close()
        Next
    End Sub

    <Test>
    Public Sub EachScreenListsItsSurveyNumbers()
        ' The plain list is expected to hold all four fields in G_No order.
        Assert.That(SFNos(Grid(OpenScreen("mnuAdangalList_Click"))), [Is].EqualTo({"5/1", "21/1", "22", "36/2A"}))
        Dim frmA = OpenScreen("btnAReg_Click")
        ' The A-Register and B-Memo commands open the same form class and tell the two apart by
        ' sTag.
        Assert.That(frmA.sTag, [Is].EqualTo("A"))
        Assert.That(SFNos(Grid(frmA)), [Is].EqualTo({"21/1", "36/2A"}))
        Dim frmB = OpenScreen("btnBMemo_Click")
        Assert.That(frmB.sTag, [Is].EqualTo("B"))
        ' The B-Memo screen lists only the field that has an encroacher.
        Assert.That(SFNos(Grid(frmB)), [Is].EqualTo({"5/1"}))
        ' On the B-Memo screen the first grid column is expected to be a tick box.
        Assert.That(TypeOf Grid(frmB).Columns(0) Is GridViewCheckBoxColumn)
    End Sub

    <Test>
    Public Sub CurrentRowShowsItsPattaAndTheTypeFilters()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Dim grd = Grid(frm)
        ' Rows(1) is 21/1 of patta 12, whose only named owner is Raman. Names are trimmed so
        ' padding in the stored text does not affect the comparison. Patta 12 also holds 36/2A,
        ' the one row the chitta grid is expected to show.
        grd.CurrentRow = grd.Rows(1)
        Assert.That(Cells(UI.Find(Of RadGridView)(frm, "grdNames"), "OwnerNames").Select(Function(n) n.Trim()), [Is].EqualTo({"Raman"}))
        Assert.That(Cells(UI.Find(Of RadGridView)(frm, "grdChitta"), "SF_No"), [Is].EqualTo({"36/2A"}))
        ' Rows(0) is 5/1, whose one structure is 0.25.
        grd.CurrentRow = grd.Rows(0)
        Assert.That(Cells(UI.Find(Of RadGridView)(frm, "grdStruct"), "St_Ext"), [Is].EqualTo({"0.25"}))

        Dim cbo = UI.Find(Of ComboBox)(frm, "cboType")
        ' Filtering on land type 2 leaves only the Nanchai field; choosing the first entry is
        ' expected to show every field again.
        cbo.SelectedValue = CByte(2)
        Assert.That(SFNos(grd), [Is].EqualTo({"36/2A"}))
        cbo.SelectedIndex = 0
        Assert.That(SFNos(grd), [Is].EqualTo({"5/1", "21/1", "22", "36/2A"}))

        ' Ctrl+R reads the list again.
        Exec("Update Tbl_Adangal Set Theervai = 3 Where SF_No = '22'")
        ' After the database change, Ctrl+R is expected to re-read the list; index 2 is field 22,
        ' now 3.
        KeyDown(frm, Keys.Control Or Keys.R)
        Assert.That(Cells(grd, "Theervai")(2), [Is].EqualTo("3"))
    End Sub

    <Test>
    Public Sub EditOfTwoTickedRowsSetsBothTogether()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Dim grd = Grid(frm)
        ' Ticks the two Punchai fields and clears every other row.
        Tick(grd, "21/1", "22")
        Dim msgs = Drive(Sub() KeyDown(frm, Keys.F9),
                         Sub(dlg)
                             Assert.That(TypeOf dlg Is FrmMulti)
                             ' The dialog gets the ticked fields quoted and comma-joined, in grid
                             ' order.
                             Assert.That(CType(dlg, FrmMulti).strSFNos, [Is].EqualTo("'21/1','22'"))
                             UI.Find(Of CheckBox)(dlg, "chkTheervai").Checked = True
                             ' Declared Object so the late-bound .Value call works whatever
                             ' control type txtValue is.
                             Dim txt As Object = UI.Find(Of Control)(dlg, "txtValue")
                             txt.Value = 7.5
                             UI.Find(Of Button)(dlg, "cmdSave").PerformClick()
                             ' Closing the dialog lets the F9 step return to Drive.
                             UI.Find(Of Button)(dlg, "cmdExit").PerformClick()
                         End Sub)
        ' The save is expected to raise exactly one message.
        Assert.That(msgs, Has.Count.EqualTo(1))
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal Where Theervai = 7.5"), [Is].EqualTo(2))
        ' The unticked Nanchai field keeps its 9, so only ticked rows changed.
        Assert.That(Value("Select Theervai from Tbl_Adangal Where SF_No = '36/2A'"), [Is].EqualTo(9))
        ' The list is read again after the save.
        Assert.That(Cells(grd, "Theervai"), [Is].EqualTo({"0", "7.5", "7.5", "9"}))
    End Sub

    <Test>
    Public Sub EditOpensOnTheRowsLandTypeAndSavesItUnchanged()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Tick(Grid(frm), "21/1", "22")
        ' blnSource starts True, so the expected "False" can only come from the dialog's own
        ' state.
        Dim sShown As String = "", blnSource As Boolean = True
        Drive(Sub() KeyDown(frm, Keys.F9),
              Sub(dlg)
                  Dim f = CType(dlg, FrmMulti)
                  ' Both ticked rows are LType 1, so the land-type box is expected to open on "1".
                  sShown = CStr(f.cboLType.SelectedValue)
                  ' Punchai fields have no irrigation source to change.
                  blnSource = f.chkSource.Enabled
                  ' Saving the land type without changing it must leave both ticked fields at 1.
                  ' The count of 2 covers exactly 21/1 and 22, because 5/1 is type 3 and 36/2A is
                  ' type 2.
                  f.chkLandTyp.Checked = True
                  f.cmdSave.PerformClick()
                  f.cmdExit.PerformClick()
              End Sub)
        Assert.That({sShown, CStr(blnSource)}, [Is].EqualTo({"1", "False"}))
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal Where LType = 1"), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub DeleteRemovesTheTickedRowEverywhere()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Dim grd = Grid(frm)
        ' Gives field 22 a crop row, so the test can check that deleting the field also removes
        ' its crops.
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, CropIdx, CropExt, RowNo) Values ('22', 1, 1, 1, 0.5, 1)")
        Tick(grd, "22")
        Dim msgs = Drive(Sub() KeyDown(frm, Keys.Delete),
                         Sub(dlg)
                             ' FrmMultiDelete gets the ticked field as a quoted list.
                             Assert.That(CType(dlg, FrmMultiDelete).strSFNo, [Is].EqualTo("'22'"))
                             UI.Find(Of Button)(dlg, "cmdSave").PerformClick()
                         End Sub)
        Assert.That(msgs, Has.Count.EqualTo(1))
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal Where SF_No = '22'"), [Is].EqualTo(0))
        ' The crop table is expected to be empty, since its only row belonged to 22.
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal_CropNew"), [Is].EqualTo(0))
        ' The grid is expected to be re-read without 22.
        Assert.That(SFNos(grd), [Is].EqualTo({"5/1", "21/1", "36/2A"}))
    End Sub

    <Test>
    Public Sub BMemoNumberingGivesTheFileNumberAndResetClearsIt()
        Dim frm = OpenScreen("btnBMemo_Click")
        Dim grd = Grid(frm)
        ' 5/1 is the only row on the B-Memo screen.
        Tick(grd, "5/1")
        Dim msgs = Drive(Sub() UI.Find(Of Button)(frm, "btnBMemoNum").PerformClick(),
                         Sub(dlg)
                             Dim enc As Object = UI.Find(Of Control)(dlg, "txtEncNos")
                             ' The numbering dialog is expected to show 1, the EncNos stored for
                             ' 5/1.
                             Assert.That(CInt(enc.Value), [Is].EqualTo(1))
                             UI.Find(Of Button)(dlg, "cmdSave").PerformClick()
                         End Sub)
        Assert.That(msgs, Has.Count.EqualTo(1))
        ' Saving gives the encroachment group number 1 and adds one B-Memo master row with that
        ' number, and the grid shows the new Grp_No.
        Assert.That(Value("Select Grp_No from Tbl_Enc_Det Where SF_N = '5/1'"), [Is].EqualTo(1))
        Assert.That(Value("Select Count(*) as N from Tbl_BMemo_Mst Where GrpNo = 1"), [Is].EqualTo(1))
        Assert.That(Cells(grd, "Grp_No"), [Is].EqualTo({"1"}))

        ' No dialog is handed over here; the confirmation message box is answered Yes.
        msgs = Drive(Sub() UI.Find(Of Button)(frm, "btnReset").PerformClick(), Nothing, DialogResult.Yes)
        Assert.That(msgs, Has.Some.Contains("Reset"))
        ' Reset is expected to set Grp_No back to 0 and empty the master table.
        Assert.That(Value("Select Grp_No from Tbl_Enc_Det Where SF_N = '5/1'"), [Is].EqualTo(0))
        Assert.That(Value("Select Count(*) as N from Tbl_BMemo_Mst"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub EncroachNosSetsTheLinesOfTheTickedPoromboke()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        ' Ticks the poromboke field together with a Punchai one, so the dialog's filtering can be
        ' checked.
        Tick(Grid(frm), "5/1", "21/1")
        Dim msgs = Drive(Sub() UI.Find(Of Button)(frm, "btnLineSpace").PerformClick(),
                         Sub(dlg)
                             Dim det = UI.Find(Of RadGridView)(dlg, "grdDet")
                             ' Only the poromboke field is listed, and its count stays editable.
                             Assert.That(det.RowCount, [Is].EqualTo(1))
                             Assert.That(det.Columns("colLines").ReadOnly, [Is].False)
                             ' The new line count is expected to be saved into the field's EncNos.
                             det.Rows(0).Cells("colLines").Value = 3
                             UI.Find(Of Button)(dlg, "btnSave").PerformClick()
                             UI.Find(Of Button)(dlg, "btnExit").PerformClick()
                         End Sub)
        Assert.That(msgs, Has.Some.Contains("Updated"))
        Assert.That(Value("Select EncNos from Tbl_Adangal Where SF_No = '5/1'"), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub EditCropAddsTheCropToEveryTickedField()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Dim grd = Grid(frm)
        Tick(grd, "21/1", "22")
        Dim msgs = Drive(Sub() KeyDown(frm, Keys.F10),
                         Sub(dlg)
                             ' Unlike FrmMulti's quoted list, frm1AMult gets the survey numbers
                             ' unquoted and joined with a bare comma.
                             Assert.That(CType(dlg, frm1AMult).sStrSFNos, [Is].EqualTo("21/1,22"))
                             Dim bogam As Object = UI.Find(Of Control)(dlg, "txtBogam")
                             bogam.Value = 1
                             Dim crops = UI.Find(Of RadGridView)(dlg, "grdCrops")
                             ' A blank row is added only if the crop grid opens empty.
                             If crops.RowCount = 0 Then crops.Rows.AddNew()
                             With crops.Rows(0)
                                 .Cells("colMon").Value = 1
                                 .Cells("colSrc").Value = 1
                                 .Cells("colCrops").Value = 1
                                 .Cells("colAres").Value = 0.2
                             End With
                             UI.Find(Of Button)(dlg, "btnSave").PerformClick()
                         End Sub)
        Assert.That(msgs, Has.Count.EqualTo(1))
        ' One crop row per ticked field, so two rows with crop 1 and extent 0.2.
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal_CropNew Where CropIdx = 1 and CropExt = 0.2"), [Is].EqualTo(2))
        ' Rows(1) is 21/1; the screen's crop grid is expected to show the added crop for it.
        grd.CurrentRow = grd.Rows(1)
        Assert.That(Cells(UI.Find(Of RadGridView)(frm, "grdCrops"), "CropExt"), [Is].EqualTo({"0.2"}))
    End Sub

    <Test>
    Public Sub ExportsWriteTheRowsTheySay()
        Dim frm = OpenScreen("mnuAdangalList_Click")
        Dim grd = Grid(frm)
        Tick(grd, "21/1", "36/2A")
        ' All three list exports write this same file, so each assertion reads the workbook the
        ' step just before it wrote.
        Dim sFile = IO.Path.Combine(sOut, "1-1436-AdangalView.xlsx")

        Export(Sub() MenuItem(frm, "mnuSelected").PerformClick())
        ' Reads the column whose caption is the given text; its values are the SF_Nos of the rows
        ' written.
        Assert.That(SheetColumn(sFile, "ru;Bt vz;"), [Is].EqualTo({"21/1", "36/2A"}))
        Export(Sub() MenuItem(frm, "mnuUnSelected").PerformClick())
        ' The unticked rows, in grid order.
        Assert.That(SheetColumn(sFile, "ru;Bt vz;"), [Is].EqualTo({"5/1", "22"}))
        Export(Sub() MenuItem(frm, "mnuAll").PerformClick())
        Assert.That(SheetColumn(sFile, "ru;Bt vz;"), [Is].EqualTo({"5/1", "21/1", "22", "36/2A"}))
        ' The tick column is not written, and every row is shown again afterwards.
        Assert.That(SheetHeaders(sFile), Has.No.Member(""))
        ' Every grid row is expected to be visible after the exports.
        Assert.That(grd.Rows.All(Function(r) r.IsVisible))

        Dim frmB = OpenScreen("btnBMemo_Click")
        Export(Sub() MenuItem(frmB, "mnu7Part1").PerformClick())
        ' The B-Memo exports put their captions in row 2, so their data starts at row 3.
        Assert.That(SheetColumn(IO.Path.Combine(sOut, "1-1436-7Part1.xlsx"), "Mf;ukzjhuu; bgau;", 2), [Is].EqualTo({"Kannan"}))
        Export(Sub() MenuItem(frmB, "mnuBMemoList").PerformClick())
        Assert.That(SheetColumn(IO.Path.Combine(sOut, "1-1436-BMemoList.xlsx"), "ru;Bt vz;", 2), [Is].EqualTo({"5/1"}))
        Export(Sub() MenuItem(frmB, "mnuNotice").PerformClick())
        Assert.That(SheetColumn(IO.Path.Combine(sOut, "1-1436-BMemoNotice.xlsx"), "ru;Bt vz;", 2), [Is].EqualTo({"5/1"}))
    End Sub

    ''' <summary>A second house of the same extent adds to the encroacher's extent in the B-Memo list.</summary>
    <Test>
    Public Sub BMemoListCountsEqualHousesOfOneEncroacher()
        ' A second structure on 5/1 with the same St_ID and extent but OrdNo 2. The list is then
        ' expected to show 0.25 + 0.25 = 0.5 for the one encroacher.
        Exec("Insert Into Tbl_Struct_Det (SF_N, SlNo, OrdNo, St_ID, St_Ext) Values ('5/1', 1, 2, 1, 0.25)")
        Dim frmB = OpenScreen("btnBMemo_Click")
        Export(Sub() MenuItem(frmB, "mnuBMemoList").PerformClick())
        Assert.That(SheetColumn(IO.Path.Combine(sOut, "1-1436-BMemoList.xlsx"), "Mf;ukzg;gug;g[", 2), [Is].EqualTo({"0.5"}))
    End Sub

#Region "Helpers"

    ''' <summary>Opens a screen with the main window's command and returns it.</summary>
    Private Function OpenScreen(ByVal sHandler As String) As frmAdangalView
        ' Uses the program's own default FrmMain instance, so the handler acts on the same form
        ' the program's code refers to.
        Dim oMain As Form = CType(DefaultForm("FrmMain"), Form)
        ShowMain(oMain)
        ' The handler is called with a Nothing sender and EventArgs.Empty; the flags match it
        ' whether it is public or not.
        Answer(Sub() GetType(FrmMain).GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(oMain, {Nothing, EventArgs.Empty}))
        Select Case sHandler
            ' The A-Register and B-Memo screens are read back from the globals frmAReg and
            ' frmBMem, while the plain list is the default frmAdangalView instance.
            Case "btnAReg_Click" : Return CType(GetGlobal("frmAReg"), frmAdangalView)
            Case "btnBMemo_Click" : Return CType(GetGlobal("frmBMem"), frmAdangalView)
            Case Else : Return CType(DefaultForm("frmAdangalView"), frmAdangalView)
        End Select
    End Function

    ''' <summary>
    ''' Shows the main window, which the screens need as their MDI parent, without its start-up work
    ''' (INI, login, folders, welcome page): the fixture sets the village up itself.
    ''' </summary>
    Private Sub ShowMain(ByVal oMain As Form)
        ' FrmMain stays open between tests, so its handlers are removed and it is shown only once.
        If oMain.Visible Then Exit Sub
        ' Component.Events is non-public; it gives the list in which Form keeps its Load and Shown
        ' handlers.
        Dim evs = CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oMain), System.ComponentModel.EventHandlerList)
        ' Tries each of these static key field names; any that the runtime's Form does not define
        ' comes back Nothing and is skipped.
        For Each sKey In {"LoadEvent", "ShownEvent", "EVENT_LOAD", "EVENT_SHOWN"}
            Dim fld = GetType(Form).GetField(sKey, BindingFlags.Static Or BindingFlags.NonPublic)
            ' Looks up the delegate stored under the key and removes it, so Show raises no Load or
            ' Shown work.
            If fld IsNot Nothing Then evs.RemoveHandler(fld.GetValue(Nothing), evs(fld.GetValue(Nothing)))
        Next
        oMain.Show()
    End Sub

    Private Function Grid(ByVal frm As Form) As RadGridView
        Return UI.Find(Of RadGridView)(frm, "grdAdangal")
    End Function

    Private Function Cells(ByVal grd As RadGridView, ByVal sCol As String) As String()
        ' Convert.ToString turns Nothing and DBNull into "", and formats numbers with the current
        ' culture, such as 7.5 as "7.5".
        Return grd.Rows.Select(Function(r) Convert.ToString(r.Cells(sCol).Value)).ToArray()
    End Function

    Private Function SFNos(ByVal grd As RadGridView) As String()
        Return Cells(grd, "SF_No")
    End Function

    Private Sub Tick(ByVal grd As RadGridView, ParamArray sSFNos() As String)
        For Each r In grd.Rows
            ' Sets every row's tick: True for the listed survey numbers and False for the rest, so
            ' ticks from an earlier step are cleared.
            r.Cells("select").Value = sSFNos.Contains(Convert.ToString(r.Cells("SF_No").Value))
        Next
    End Sub

    Private Sub KeyDown(ByVal frm As Form, ByVal keyData As Keys)
        ' OnKeyDown is protected, so it is invoked by reflection. This raises the form's KeyDown
        ' event directly, without going through the message loop.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {New KeyEventArgs(keyData)})
    End Sub

    Private Function MenuItem(ByVal frm As Form, ByVal sName As String) As RadMenuItem
        ' VB turns designer WithEvents fields into non-public properties, so each menu item is
        ' read by its property name.
        Return CType(frm.GetType().GetProperty(sName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), RadMenuItem)
    End Function

    ''' <summary>
    ''' Runs a step; the first other dialog that opens is handed to onDialog, each Tamil message box
    ''' (FrmMsgbox) is answered Yes and each message box with reply. Returns the texts of both kinds.
    ''' </summary>
    Private Function Drive(ByVal stepToRun As Action, Optional ByVal onDialog As Action(Of Form) = Nothing,
                           Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        ' texts gathers the messages, seen keeps each form from being handled twice, and blnHanded
        ' limits onDialog to one dialog.
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim blnHanded As Boolean = False
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing while a modal dialog or
        ' message box runs its own message loop.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     ' Skips hidden forms, forms already handled, and the list
                                     ' screens and main window, which stay open.
                                     If Not frm.Visible OrElse seen.Contains(frm) OrElse TypeOf frm Is frmAdangalView OrElse TypeOf frm Is FrmMain Then Continue For
                                     If TypeOf frm Is FrmMsgbox Then
                                         seen.Add(frm)
                                         Dim box As Form = frm
                                         texts.Add(UI.Find(Of Control)(box, "Msg").Text)
                                         ' BeginInvoke runs the Yes click after this tick returns,
                                         ' not inside the timer handler.
                                         box.BeginInvoke(Sub() UI.Find(Of Button)(box, "cmdYes").PerformClick())
                                     ElseIf frm.GetType().Name = "MessageBoxForm" Then
                                         seen.Add(frm)
                                         ' The message text is read from the private msgbox_text
                                         ' field; setting DialogResult then closes the modal box
                                         ' with the given reply.
                                         texts.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)))
                                         frm.DialogResult = reply
                                     ElseIf frm.Modal AndAlso onDialog IsNot Nothing AndAlso Not blnHanded Then
                                         seen.Add(frm)
                                         blnHanded = True
                                         Dim dlg As Form = frm
                                         ' onDialog is posted so it runs from the dialog's own
                                         ' message loop once this tick has returned.
                                         dlg.BeginInvoke(Sub() onDialog(dlg))
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            ' The step blocks here while its dialogs are open; the timer answers them until the
            ' step returns.
            stepToRun()
        Finally
            ' Stopped in Finally, so a failing step does not leave the timer answering dialogs in
            ' later tests.
            tmr.Stop()
            tmr.Dispose()
        End Try
        If onDialog IsNot Nothing Then Assert.That(blnHanded, [Is].True, "the dialog did not open")
        Return texts
    End Function

    ''' <summary>
    ''' Runs an export and returns its messages. The workbook is written before the program opens it,
    ''' and Mono cannot open a document (Process.Start of a file gives Win32Exception), which is left out.
    ''' </summary>
    Private Function Export(ByVal stepToRun As Action) As List(Of String)
        ' Only Win32Exception is swallowed; any other failure of the export still fails the test.
        Return Drive(Sub()
                         Try
                             stepToRun()
                         Catch ex As System.ComponentModel.Win32Exception
                         End Try
                     End Sub)
    End Function

    ''' <summary>The values under a caption of an exported sheet (captions in row headerRow).</summary>
    Private Function SheetColumn(ByVal sFile As String, ByVal sCaption As String, Optional ByVal headerRow As Integer = 1) As String()
        Using p As New ExcelPackage(New IO.FileInfo(sFile))
            Dim ws = p.Workbook.Worksheets(1)
            ' First throws InvalidOperationException when no cell in the header row has the
            ' caption; Text is the cell's formatted text.
            Dim iCol = Enumerable.Range(1, ws.Dimension.End.Column).First(Function(c) ws.Cells(headerRow, c).Text = sCaption)
            ' Reads from the row after the captions to the sheet's last used row. With headerRow 2
            ' and last row 3 this gives Range(3, 1), one value.
            Return Enumerable.Range(headerRow + 1, ws.Dimension.End.Row - headerRow).Select(Function(r) ws.Cells(r, iCol).Text).ToArray()
        End Using
    End Function

    Private Function SheetHeaders(ByVal sFile As String) As String()
        Using p As New ExcelPackage(New IO.FileInfo(sFile))
            Dim ws = p.Workbook.Worksheets(1)
            ' Captions come from row 1, so a tick column written with no caption would show up
            ' here as "".
            Return Enumerable.Range(1, ws.Dimension.End.Column).Select(Function(c) ws.Cells(1, c).Text).ToArray()
        End Using
    End Function

    ''' <summary>The program's own default instance of a form (My.Forms).</summary>
    Private Function DefaultForm(ByVal sName As String) As Object
        ' My.MyProject.Forms is a non-public shared property; each form property on it returns
        ' that form's default instance.
        Dim oForms = oApp.GetType("CalroNia.Modern.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return oForms.GetType().GetProperty(sName).GetValue(oForms)
    End Function

    Private Sub SetGlobal(ByVal sName As String, ByVal oValue As Object)
        ' GetField with no flags finds only public fields, so every global set or read here must
        ' be a public field of modGen.
        oApp.GetType("CalroNia.Modern.modGen").GetField(sName).SetValue(Nothing, oValue)
    End Sub

    Private Function GetGlobal(ByVal sName As String) As Object
        Return oApp.GetType("CalroNia.Modern.modGen").GetField(sName).GetValue(Nothing)
    End Function

    Private Sub Exec(ByVal sSQL As String)
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        ' The SQL is the assertion message, so a failing statement is named in the test output.
        Assert.That(db.ExecuteQuery(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)), [Is].True, sSQL)
    End Sub

    ''' <summary>The first value of a query's first row, as a Double.</summary>
    Private Function Value(ByVal sSQL As String) As Double
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        ' Throws if the query returns no rows, and a NULL first value throws InvalidCastException
        ' instead of giving 0. Returning a Double lets both counts and stored numbers be compared.
        Return Convert.ToDouble(db.FillData(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)).Rows(0)(0))
    End Function

#End Region

End Class
