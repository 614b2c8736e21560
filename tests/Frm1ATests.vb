Imports System.Reflection
Imports NUnit.Framework
Imports OfficeOpenXml
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' The crop cultivation screen (frm1A), opened as FrmMain's "1 & 1A" button opens it, on a village
' made from the shipped schema with crop entries the fixture enters.
<TestFixture>
Public Class Frm1ATests

    Private ReadOnly oApp As Assembly = GetType(FrmMain).Assembly
    Private sWork As String
    Private sOut As String

    <OneTimeSetUp>
    Public Sub OpenVillage()
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Dim sSrc = IO.Path.Combine(sRoot, "001_CalroNiaModern", "src")
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "Frm1ATests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(sWork, "Template"))
        IO.File.Copy(IO.Path.Combine(sSrc, "Template", "Template.zip"), IO.Path.Combine(sWork, "Template", "Template.zip"))
        IO.File.Copy(IO.Path.Combine(sSrc, "Config.ini"), IO.Path.Combine(sWork, "Config.ini"))
        Environment.SetEnvironmentVariable("APPDATA", IO.Path.Combine(sWork, "AppData"))
        ' Opening an exported workbook goes through xdg-open, which finds nothing to start here.
        Environment.SetEnvironmentVariable("BROWSER", "true")

        Dim sDB = IO.Path.Combine(sWork, "1436_VillAccts.mdb")
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sDB & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sSrc, "Data", "Data.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        SetGlobal("cGen", New lanbeTra.clsGen With {.AppPath = sWork & "/", .AppName = "CalroNia"})
        SetGlobal("cDB", New lanbeTra.clsDB With {.ConnectionString = "Data Source=" & sDB & ";Password="})
        SetGlobal("CN", JetSqlite.JetSqliteFactory.Instance.CreateConnection())
        SetGlobal("cIni", New lanbeTra.clsINI)
        SetGlobal("sINI", IO.Path.Combine(sWork, "Config.ini"))
        SetGlobal("dbFile", sDB)
        SetGlobal("dbPWD", "")
        SetGlobal("Fasli", "1436")
        SetGlobal("VillCode", "101")
        SetGlobal("VillNo", 1)
        SetGlobal("TalukE", "Taluk1")
        SetGlobal("FullVer", "1")
        SetGlobal("blnLicensed", False)
        SetGlobal("softBackColor", Color.SkyBlue)
        ' The schema steps the program runs on every connect (Tbl_Irr, the saved queries).
        Answer(Sub()
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("InitPref", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("RunPref_1430", BindingFlags.Static Or BindingFlags.Public).Invoke(Nothing, {False})
                   oApp.GetType("CalroNia.Modern.modGen").GetMethod("Create_Queries", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
               End Sub)
        sOut = IO.Path.Combine(sWork, "Exported", "101")
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveVillage()
        CType(GetGlobal("CN"), IDisposable).Dispose()
        IO.Directory.Delete(sWork, True)
    End Sub

    ''' <summary>
    ''' Two Punchai fields and a Nanchai field. In August (month 8): paddy 0.5 on 21/1 (irrigated),
    ''' sugarcane 0.25 on 36/2A, cholam (a Manavari crop) 0.75 on 40; in July: paddy 0.125 on 40
    ''' (irrigated, second Bogam).
    ''' </summary>
    <SetUp>
    Public Sub AddCrops()
        For Each sTbl In {"Tbl_Adangal", "Tbl_Adangal_CropNew"}
            Exec("Delete from " & sTbl)
        Next
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (21, '21', '1', '21/1', 1, 1.25, '12', 1, 1)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (36, '36', '2A', '36/2A', 2, 0.75, '12', 1, 2)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (40, '40', '', '40', 1, 2, '14', 1, 3)")
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, SrcIdx, CropIdx, CropExt, RowNo) Values " &
             "('21/1', 1, 8, 1, 1, 0.5, 1), ('36/2A', 1, 8, 0, 2, 0.25, 1), ('40', 1, 8, 0, 20, 0.75, 1), ('40', 2, 7, 1, 1, 0.125, 2)")
    End Sub

    <TearDown>
    Public Sub CloseScreen()
        For Each frm In Application.OpenForms.OfType(Of frm1A)().ToList()
            frm.Close()
        Next
    End Sub

    <Test>
    Public Sub SummariesForTheMonthAndUpToIt()
        Dim frm = OpenScreen()
        Assert.That(Rows(Grid(frm, "grdSumm"), "CropName"), [Is].EqualTo({"bey;=0.5", "fUk;g[=0.25", "Brhsk;=0.75"}))
        Assert.That(Rows(Grid(frm, "grdIrr"), "CropName"), [Is].EqualTo({"bey;=0.5"}))
        Assert.That(Rows(Grid(frm, "grdAbs"), "LTName").OrderBy(Function(s) s), [Is].EqualTo({"ed;ir=0.25", "g[d;ir=1.25"}))
        Assert.That(Grid(frm, "grdSumm").SummaryRowsBottom(0)(0).Evaluate(Grid(frm, "grdSumm")), [Is].EqualTo(1.5))

        ' "Up to" August adds July, the first month of the Fasli.
        UI.Find(Of ComboBox)(frm, "cboSet").SelectedIndex = 1
        Assert.That(Rows(Grid(frm, "grdSumm"), "CropName"), [Is].EqualTo({"bey;=0.625", "fUk;g[=0.25", "Brhsk;=0.75"}))
        Assert.That(Rows(Grid(frm, "grdIrr"), "CropName"), [Is].EqualTo({"bey;=0.625"}))
        Assert.That(Rows(Grid(frm, "grdAbs"), "LTName").OrderBy(Function(s) s), [Is].EqualTo({"ed;ir=0.25", "g[d;ir=1.375"}))

        ' A change of month reloads; July alone holds the one second-Bogam entry.
        UI.Find(Of ComboBox)(frm, "cboSet").SelectedIndex = 0
        SelectMonth(frm, 7)
        Assert.That(Rows(Grid(frm, "grdSumm"), "CropName"), [Is].EqualTo({"bey;=0.125"}))
    End Sub

    <Test>
    Public Sub OpeningDropsOnlyOrphansAndDeleteRemovesTheChosenEntry()
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, SrcIdx, CropIdx, CropExt, RowNo) Values ('99/9', 1, 8, 0, 1, 0.1, 1)")
        Dim frm = OpenScreen()
        ' The crop entry of a field that is not in the register is the only one removed.
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal_CropNew"), [Is].EqualTo(4))
        Dim grd = Grid(frm, "grdCrop")
        Assert.That(grd.RowCount, [Is].EqualTo(4))

        Dim iRow = grd.Rows.First(Function(r) CStr(r.Cells("SF_No").Value) = "36/2A").Index
        grd.CurrentRow = grd.Rows(iRow)
        grd.Rows(iRow).IsSelected = True
        Dim btnDel = UI.Find(Of Control)(frm, "btnDel")
        Assert.That(btnDel.Enabled, [Is].True)
        Dim msgs = Answer(Sub() CType(btnDel, Object).PerformClick(), DialogResult.Yes)
        Assert.That(msgs(0), Does.Contain("36/2A"))
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal_CropNew Where SF_No = '36/2A'"), [Is].EqualTo(0))
        Assert.That(Value("Select Count(*) as N from Tbl_Adangal_CropNew"), [Is].EqualTo(3))
        Assert.That(grd.Rows.Select(Function(r) CStr(r.Cells("SF_No").Value)), Has.No.Member("36/2A"))
        Assert.That(Rows(Grid(frm, "grdAbs"), "LTName"), [Is].EqualTo({"g[d;ir=1.25"}))
    End Sub

    <Test>
    Public Sub ExportWritesTheCropList()
        Dim frm = OpenScreen()
        ' The button is enabled for a licensed copy only; the test enables it on its own screen.
        Dim btnExp As Object = UI.Find(Of Control)(frm, "btnExp")
        btnExp.Enabled = True
        Export(Sub() btnExp.PerformClick())
        Using p As New ExcelPackage(New IO.FileInfo(IO.Path.Combine(sOut, "1-1436-1A_Crops.xlsx")))
            Dim ws = p.Workbook.Worksheets(1)
            Dim iSF = Enumerable.Range(1, ws.Dimension.End.Column).First(Function(c) ws.Cells(1, c).Text = "ru;Bt vz;")
            Assert.That(Enumerable.Range(2, 4).Select(Function(r) ws.Cells(r, iSF).Text), [Is].EquivalentTo({"21/1", "36/2A", "40", "40"}))
        End Using
    End Sub

    <Test>
    Public Sub Account1HoldsTheMonthsEntriesAndTotals()
        Dim ws = Account("cmdAcct1", "1-1436-Acct1-8.xlsx", {"ACCT1"})("ACCT1")
        Assert.That(ws.Cells("B2").Text, [Is].EqualTo("Mf!;l;"))
        ' F survey number, H first-Bogam extent, L its irrigated part (source 1).
        Dim r21 = RowOf(ws, "F", "21/1")
        Assert.That(ws.Cells("H" & r21).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(ws.Cells("L" & r21).GetValue(Of Double), [Is].EqualTo(0.5))
        Dim r36 = RowOf(ws, "F", "36/2A")
        Assert.That(ws.Cells("H" & r36).GetValue(Of Double), [Is].EqualTo(0.25))
        Assert.That(ws.Cells("L" & r36).Value, [Is].Null)
        ' Each land type closes with its grand total, and the Manavari crop of 40 sits in the
        ' Punchai abstract under its crop column (H, the month's first Manavari crop).
        Assert.That(ws.Cells("H" & (r21 + 1)).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(ws.Cells("F" & (r21 + 1)).Text, [Is].EqualTo("GRAND TOTAL"))
        Assert.That(ws.Cells("H" & RowOf(ws, "F", "40")).GetValue(Of Double), [Is].EqualTo(0.75))
        ' The crop abstract: K is each crop's total over the land types.
        Assert.That(ws.Cells("K" & RowOf(ws, "D", "fUk;g[", RowOf(ws, "D", "bkhj;j rhFgo bjhFg;g[ tptuk;"))).GetValue(Of Double), [Is].EqualTo(0.25))
    End Sub

    <Test>
    Public Sub Account1AHoldsSubtotalsPerLandTypeAndTheAbstract()
        Dim wb = Account("cmdAcct1A", "1-1436-Acct1A-8.xlsx", {"ACCT1A", "ABSTRACT"})
        Dim ws = wb("ACCT1A")
        Dim r21 = RowOf(ws, "F", "21/1")
        Assert.That(ws.Cells("B" & r21).Text, [Is].EqualTo("g[d;ir"))
        Assert.That(ws.Cells("H" & r21).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(ws.Cells("F" & (r21 + 1)).Text, [Is].EqualTo("SUB TOT."))
        ' Punchai's season abstract: paddy (irrigated) and cholam in the first Bogam, then the total.
        Dim rSeason = RowOf(ws, "D", "g[d;ir rhFgo bjhFg;g[ tptuk;")
        Assert.That(ws.Cells("H" & (rSeason + 1)).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(ws.Cells("L" & (rSeason + 1)).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(ws.Cells("H" & (rSeason + 2)).GetValue(Of Double), [Is].EqualTo(0.75))
        Assert.That(ws.Cells("H" & (rSeason + 3)).GetValue(Of Double), [Is].EqualTo(1.25))
        Assert.That(ws.Cells("J" & RowOf(ws, "F", "36/2A")).Value, [Is].Null)
        Assert.That(ws.Cells("H" & RowOf(ws, "F", "36/2A")).GetValue(Of Double), [Is].EqualTo(0.25))

        ' ABSTRACT: per crop, H Nanchai, I Punchai, K the total; the TOTAL row adds them up.
        Dim wa = wb("ABSTRACT")
        Dim rPaddy = RowOf(wa, "D", "bey;")
        Assert.That(wa.Cells("I" & rPaddy).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(wa.Cells("K" & rPaddy).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(wa.Cells("H" & RowOf(wa, "D", "fUk;g[")).GetValue(Of Double), [Is].EqualTo(0.25))
        Assert.That(wa.Cells("K" & RowOf(wa, "F", "TOTAL")).GetValue(Of Double), [Is].EqualTo(1.5))
        ' The year-to-date season block: paddy's August first Bogam in H, its July second Bogam in J.
        Dim rAsOn = RowOf(wa, "D", "bey;", RowOf(wa, "D", "ehsJ tiu rhFgo bjhFg;g[ tptuk;"))
        Assert.That(wa.Cells("H" & rAsOn).GetValue(Of Double), [Is].EqualTo(0.5))
        Assert.That(wa.Cells("J" & rAsOn).GetValue(Of Double), [Is].EqualTo(0.125))
    End Sub

#Region "Helpers"

    ''' <summary>Opens the screen with the main window's "1 & 1A" button, picks August and returns it.</summary>
    Private Function OpenScreen() As frm1A
        Dim oMain As Form = CType(DefaultForm("FrmMain"), Form)
        ShowMain(oMain)
        Answer(Sub() GetType(FrmMain).GetMethod("btn1A_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {Nothing, EventArgs.Empty}))
        Dim frm = CType(DefaultForm("frm1A"), frm1A)
        SelectMonth(frm, 8)
        Return frm
    End Function

    ''' <summary>
    ''' Shows the main window, the screen's MDI parent, without its start-up work (INI, login,
    ''' folders, welcome page): the fixture sets the village up itself.
    ''' </summary>
    Private Sub ShowMain(ByVal oMain As Form)
        If oMain.Visible Then Exit Sub
        Dim evs = CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oMain), System.ComponentModel.EventHandlerList)
        For Each sKey In {"LoadEvent", "ShownEvent", "EVENT_LOAD", "EVENT_SHOWN"}
            Dim fld = GetType(Form).GetField(sKey, BindingFlags.Static Or BindingFlags.NonPublic)
            If fld IsNot Nothing Then evs.RemoveHandler(fld.GetValue(Nothing), evs(fld.GetValue(Nothing)))
        Next
        oMain.Show()
    End Sub

    ''' <summary>
    ''' Clicks an Account button (enabled by the test on its own screen, as Load does for a licensed
    ''' copy) and returns the written workbook's sheets by name, after checking which sheets it holds.
    ''' </summary>
    Private Function Account(ByVal sButton As String, ByVal sFile As String, ByVal sSheets() As String) As Dictionary(Of String, ExcelWorksheet)
        Dim frm = OpenScreen()
        Dim btn As Object = UI.Find(Of Control)(frm, sButton)
        btn.Enabled = True
        Dim msgs = Export(Sub() btn.PerformClick())
        Assert.That(msgs, Has.Some.Contains("Exported Successfully"))
        Dim p As New ExcelPackage(New IO.FileInfo(IO.Path.Combine(sOut, sFile)))
        Assert.That(p.Workbook.Worksheets.Select(Function(w) w.Name), [Is].EqualTo(sSheets))
        Return p.Workbook.Worksheets.ToDictionary(Function(w) w.Name, Function(w) w)
    End Function

    ''' <summary>The first row from fromRow on whose cell in sCol reads sText.</summary>
    Private Function RowOf(ByVal ws As ExcelWorksheet, ByVal sCol As String, ByVal sText As String, Optional ByVal fromRow As Integer = 8) As Integer
        Return Enumerable.Range(fromRow, ws.Dimension.End.Row - fromRow + 1).First(Function(r) ws.Cells(sCol & r).Text.Trim() = sText)
    End Function

    ''' <summary>Picks a month in cboMon by its number, as a user picks its name.</summary>
    Private Sub SelectMonth(ByVal frm As Form, ByVal iMon As Integer)
        Dim cbo = UI.Find(Of ComboBox)(frm, "cboMon")
        cbo.SelectedIndex = Enumerable.Range(0, cbo.Items.Count).First(Function(i) CInt(CType(cbo.Items(i), DataRowView)("Monthh")) = iMon)
    End Sub

    Private Function Grid(ByVal frm As Form, ByVal sName As String) As RadGridView
        Return UI.Find(Of RadGridView)(frm, sName)
    End Function

    ''' <summary>Each row as "name=extent" (CropExtt).</summary>
    Private Function Rows(ByVal grd As RadGridView, ByVal sNameCol As String) As String()
        Return grd.Rows.Select(Function(r) Convert.ToString(r.Cells(sNameCol).Value) & "=" & Math.Round(Convert.ToDouble(r.Cells("CropExtt").Value), 4).ToString(Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    ''' <summary>Runs an export; Mono cannot open the written document (Win32Exception), which is left out.</summary>
    Private Function Export(ByVal stepToRun As Action) As List(Of String)
        Return Answer(Sub()
                          Try
                              stepToRun()
                          Catch ex As System.ComponentModel.Win32Exception
                          End Try
                      End Sub)
    End Function

    ''' <summary>The program's own default instance of a form (My.Forms).</summary>
    Private Function DefaultForm(ByVal sName As String) As Object
        Dim oForms = oApp.GetType("CalroNia.Modern.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return oForms.GetType().GetProperty(sName).GetValue(oForms)
    End Function

    Private Sub SetGlobal(ByVal sName As String, ByVal oValue As Object)
        oApp.GetType("CalroNia.Modern.modGen").GetField(sName).SetValue(Nothing, oValue)
    End Sub

    Private Function GetGlobal(ByVal sName As String) As Object
        Return oApp.GetType("CalroNia.Modern.modGen").GetField(sName).GetValue(Nothing)
    End Function

    Private Sub Exec(ByVal sSQL As String)
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        Assert.That(db.ExecuteQuery(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)), [Is].True, sSQL)
    End Sub

    ''' <summary>The first value of a query's first row, as a Double.</summary>
    Private Function Value(ByVal sSQL As String) As Double
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        Return Convert.ToDouble(db.FillData(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)).Rows(0)(0))
    End Function

#End Region

    <Test>
    Public Sub Account1GrandTotalCountsAFullPageOnce()
        ' 23 more paddy fields fill Punchai's first page to its 24 rows and its page TOTAL.
        For g = 41 To 63
            Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (" & g & ", '" & g & "', '', '" & g & "', 1, 1, '12', 1, " & g & ")")
            Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, SrcIdx, CropIdx, CropExt, RowNo) Values ('" & g & "', 1, 8, 0, 1, 0.25, 1)")
        Next
        Dim ws = Account("cmdAcct1", "1-1436-Acct1-8.xlsx", {"ACCT1"})("ACCT1")
        Dim rTotal = RowOf(ws, "F", "TOTAL")
        Assert.That(ws.Cells("H" & rTotal).GetValue(Of Double), [Is].EqualTo(6.25))
        Assert.That(ws.Cells("F" & (rTotal + 1)).Text, [Is].EqualTo("GRAND TOTAL"))
        Assert.That(ws.Cells("H" & (rTotal + 1)).GetValue(Of Double), [Is].EqualTo(6.25))
    End Sub

    <Test>
    Public Sub Account1HeadsEachManavariColumnWithItsCrop()
        ' The month's crops as typed in the settings, not in crop order.
        Exec("Update Tbl_Mon Set Crops = '21,20' Where Monthh = 8")
        Try
            Dim ws = Account("cmdAcct1", "1-1436-Acct1-8.xlsx", {"ACCT1"})("ACCT1")
            Dim r40 = RowOf(ws, "F", "40")
            Assert.That(ws.Cells("H" & (r40 - 1)).Text, [Is].EqualTo("Brhsk;"))
            Assert.That(ws.Cells("H" & r40).GetValue(Of Double), [Is].EqualTo(0.75))
        Finally
            Exec("Update Tbl_Mon Set Crops = '20,21,22,23,24,25,26,28' Where Monthh = 8")
        End Try
    End Sub

End Class
