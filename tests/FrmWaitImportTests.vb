' Runs frmWait's import tasks end to end against a scratch village database. The one-time setup
' finds the solution folder and copies Config.ini into a new temp folder. It then builds the
' database by piping Data.sql into the sqlite3 command, writes the program's modGen globals by
' reflection, and runs its InitPref and Create_Queries steps; teardown disposes the shared
' connection and deletes the folder. Each test builds a workbook with EPPlus, secures it with
' clsLic into a .dvao file stamped with dFileDate, and hands it to RunImport. It then checks the
' message texts returned and the rows read back through Rows. All tests share one database, so
' some clear their target table first to make their counts exact.
Imports System.Reflection
Imports NUnit.Framework
Imports OfficeOpenXml
Imports CalroNia.Modern

' frmWait's import jobs, each started as the Import menu (or the A-Reg button of 10 Part 2) starts
' it: the task and the chosen file are handed to frmWait, Start is pressed, every message answered.
' The files are workbooks made here and secured as the program reads them (clsLic).
<TestFixture>
Public Class FrmWaitImportTests

    ''' <summary>
    ''' The program's assembly, through which the tests reach its non-public modGen members and its
    ''' My.Forms instances.
    ''' </summary>
    Private ReadOnly oApp As Assembly = GetType(FrmMain).Assembly
    ''' <summary>
    ''' Set as the last-write time of every secured file; the tests expect the Tbl_Vill Updated_On
    ''' fields to come out equal to it.
    ''' </summary>
    Private ReadOnly dFileDate As New Date(2026, 8, 15)
    ''' <summary>
    ''' A GUID in "N" format (32 hex digits, no dashes) makes the folder unique to each run.
    ''' </summary>
    Private sWork As String

    ''' <summary>
    ''' Header row of every A-Register workbook; its 15 columns line up with the 15 values of each
    ''' data row below.
    ''' </summary>
    Private ReadOnly sARegHead() As Object = {"E_SFNo", "E_SubDiv", "E_SF_No", "E_LandType", "E_SoilType", "E_SoilQuality", "E_SoilTheervai", "E_Poromboke", "E_PattaNo", "E_PattaName", "E_Ext", "E_Theervai", "E_OrdNo", "E_LType", "E_Source"}
    Private ReadOnly sChittaHead() As Object = {"C_PattaNo", "C_OrdNo", "C_RelationName", "C_OwnerName", "C_RelCode", "C_GenCode"}

    <OneTimeSetUp>
    Public Sub OpenVillage()
        ' Walks up from the test output folder until it reaches the folder holding CalroNia.sln;
        ' at the drive root GetDirectoryName returns Nothing and the next Combine throws, failing
        ' the setup.
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Dim sSrc = IO.Path.Combine(sRoot, "001_CalroNiaModern", "src")
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "FrmWaitImportTests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sWork)
        ' A copy, so that anything the program writes to its ini lands in the temp folder.
        IO.File.Copy(IO.Path.Combine(sSrc, "Config.ini"), IO.Path.Combine(sWork, "Config.ini"))

        Dim sDB = IO.Path.Combine(sWork, "1436_VillAccts.mdb")
        ' -bail makes sqlite3 stop at the first failing statement; standard input is redirected so
        ' the script can be written to it.
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sDB & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sSrc, "Data", "Data.sql")))
            ' Closing the input ends the script; without it sqlite3 would keep waiting and
            ' WaitForExit would never return.
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        ' SetGlobal looks each field up by name, so a misspelt name makes GetField return Nothing
        ' and SetValue throw.
        SetGlobal("cGen", New lanbeTra.clsGen With {.AppPath = sWork & "/", .AppName = "CalroNia"})
        SetGlobal("cDB", New lanbeTra.clsDB With {.ConnectionString = "Data Source=" & sDB & ";Password="})
        SetGlobal("CN", JetSqlite.JetSqliteFactory.Instance.CreateConnection())
        SetGlobal("cIni", New lanbeTra.clsINI)
        SetGlobal("sINI", IO.Path.Combine(sWork, "Config.ini"))
        SetGlobal("dbFile", sDB)
        SetGlobal("Fasli", "1436")
        SetGlobal("VillCode", "101")
        SetGlobal("VillNo", 1)
        SetGlobal("VillNameE", "PUTHUR")
        SetGlobal("FullVer", "1")
        SetGlobal("blnLicensed", False)
        SetGlobal("softBackColor", Color.SkyBlue)
        ' No Where clause, so every Tbl_Vill row gets VillCode 101, the code VillDate looks up.
        Exec("Update Tbl_Vill Set VillCode = '101', VillNo = 1")
        ' What the connect does to the shipped schema (OnlineDataN, OnlineChittaN ...) and its saved queries.
        For Each sStep In {"InitPref", "Create_Queries"}
            ' Both steps are static, non-public and take no arguments; InitPref runs before
            ' Create_Queries.
            oApp.GetType("CalroNia.Modern.modGen").GetMethod(sStep, BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        Next
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveVillage()
        CType(GetGlobal("CN"), IDisposable).Dispose()
        ' Recursive, so the database, the workbooks and the .dvao files all go with the folder.
        IO.Directory.Delete(sWork, True)
    End Sub

    <Test>
    Public Sub LandARegisterFillsOnlineDataAnd10Part2()
        ' Every test uses its own file name, since all of them write into the same sWork folder.
        Dim sFile = SecuredFile("PUTHUR-ARegR-1", "AReg_New", RuralARegRows())

        ' False leaves chkExp clear, which selects the A-Register import; the Adangal test passes
        ' True.
        Dim msgs = RunImport("importadangal", False, sFile)

        Assert.That(msgs, Has.Some.Contains("A-Reg Imported Successfully"))
        Dim dt = Rows("Select E_SF_No, E_SeqNo, E_Class, E_Poromboke from OnlineData Order by E_SeqNo")
        ' One OnlineData row per data row of the sheet, with E_SeqNo counting 1 to 3 in file
        ' order.
        Assert.That(dt.Rows.Count, [Is].EqualTo(3))
        Assert.That(dt.Rows(0)("E_SF_No"), [Is].EqualTo("12/1A"))
        Assert.That(dt.Rows(2)("E_SeqNo"), [Is].EqualTo(3))
        ' The new poromboke class is added to Tbl_Class and given to its field.
        Dim iClass = Convert.ToInt32(dt.Rows(2)("E_Class"))
        Assert.That(iClass, [Is].GreaterThan(4))
        Assert.That(Rows("Select ClassName_Uni from Tbl_Class Where Class_ID = " & iClass).Rows(0)(0), [Is].EqualTo("மேய்க்கால்"))
        ' Two rows for pattas 7 and 8; the poromboke row, which has no patta, gives no 10 Part 2
        ' row.
        Dim dt10 = Rows("Select PattaNo, PunchaiExt, NanchaiExt, TotalValue from Tbl_10Part2 Order by PattaNo")
        Assert.That(dt10.Rows.Count, [Is].EqualTo(2))
        Assert.That(Convert.ToDouble(dt10.Rows(0)("PunchaiExt")), [Is].EqualTo(1.25))
        Assert.That(Convert.ToDouble(dt10.Rows(1)("NanchaiExt")), [Is].EqualTo(0.8))
        Assert.That(VillDate("AReg_Updated_On"), [Is].EqualTo(dFileDate))
    End Sub

    <Test>
    Public Sub AdangalImportRebuildsTheRegisterAndKeepsOneCopyOfTheSheet()
        Dim sFile = SecuredFile("PUTHUR-ARegR-2", "AReg_New", RuralARegRows())
        ' The first run fills OnlineData, so the second run has earlier rows to replace.
        RunImport("importadangal", False, sFile)

        ' The same file again, now for the Adangal: the earlier rows of OnlineData are replaced.
        Dim msgs = RunImport("importadangal", True, sFile)

        Assert.That(msgs, Has.Some.Contains("Adangal Imported Successfully"))
        ' Still 3 rows after two imports of the same file: replaced, not appended.
        Assert.That(Rows("Select * from OnlineData").Rows.Count, [Is].EqualTo(3))
        Dim dt = Rows("Select SF_No, PattaNo, LType, Ext, SrcID from Tbl_Adangal Order by G_No")
        Assert.That(dt.Rows.Count, [Is].EqualTo(3))
        Assert.That(dt.Rows(0)("SF_No"), [Is].EqualTo("12/1A"))
        Assert.That(Convert.ToDouble(dt.Rows(0)("Ext")), [Is].EqualTo(1.25))
        ' The Nanchai field gets the source made from its code A1.
        Dim iSrc = Convert.ToInt32(dt.Rows(1)("SrcID"))
        Assert.That(Rows("Select Src_ID from Tbl_Source Where Source_ID = " & iSrc).Rows(0)(0), [Is].EqualTo("A1"))
        ' The poromboke row's empty patta number shows up as a Tbl_Patta row of its own;
        ' EquivalentTo ignores order.
        Assert.That(Rows("Select PattaNo from Tbl_Patta Order by PattaNo").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()), [Is].EquivalentTo({"", "7", "8"}))
        Assert.That(VillDate("Adangal_Updated_On"), [Is].EqualTo(dFileDate))
    End Sub

    <Test>
    Public Sub TenPart2ButtonImportsTheARegister()
        ' Cleared because earlier tests may have filled it; the single Tbl_10Part2 row expected
        ' below also shows that table is rebuilt rather than added to.
        Exec("Delete from OnlineData")
        Dim sFile = SecuredFile("PUTHUR-ARegR-3", "AReg_New", {sARegHead,
            New Object() {"40", "-", "40", "புன்செய்", "", "", "", "", "31", "சுந்தரம்", 2.5, 6, 1, 1, ""}})

        Dim msgs = RunImport("10part2", False, sFile)

        Assert.That(msgs, Has.Some.Contains("A-Reg Imported Successfully"))
        Dim dt = Rows("Select PattaNo, PunchaiExt, PunchaiValue from Tbl_10Part2")
        Assert.That(dt.Rows.Count, [Is].EqualTo(1))
        Assert.That(dt.Rows(0)("PattaNo"), [Is].EqualTo("31"))
        ' 12.5 is the extent 2.5 times 5; the file's Theervai of 6 is not what gives it.
        Assert.That(Convert.ToDouble(dt.Rows(0)("PunchaiValue")), [Is].EqualTo(12.5))
    End Sub

    <Test>
    Public Sub NathamARegisterFillsOnlineDataN()
        Dim sFile = SecuredFile("PUTHUR-ARegN-1", "AReg_New", {sARegHead,
            New Object() {"102", "1", "102/1", "நத்தம்", "", "", "", "", "22", "சீதா", 0.04, 0, 2, 9, ""},
            New Object() {"101", "-", "101", "நத்தம்", "", "", "", "", "21", "கண்ணன்", 0.05, 0, 1, 9, ""}})

        Dim msgs = RunImport("importadangalnatham", False, sFile)

        Assert.That(msgs, Has.Some.Contains("Natham A-Register Imported Successfully"))
        Dim dt = Rows("Select E_SF_No, E_PattaName, E_Ext from OnlineDataN Order by E_SF_No")
        Assert.That(dt.Rows.Count, [Is].EqualTo(2))
        Assert.That(dt.Rows(1)("E_SF_No"), [Is].EqualTo("102/1"))
        Assert.That(dt.Rows(1)("E_PattaName"), [Is].EqualTo("சீதா"))
        ' Ordered by E_SF_No as text, "101" sorts before "102/1", so row 0 is the file's second
        ' row.
        Assert.That(Convert.ToDouble(dt.Rows(0)("E_Ext")), [Is].EqualTo(0.05))
        ' OnlineDataN (made by SELECT INTO from OnlineData) numbers its rows in the file's order, as the natham A-Register view lists them.
        Assert.That(Rows("Select G_No & ':' & SF_No from QryARegN Order by G_No").Rows.Cast(Of DataRow).Select(Function(r) r(0)), [Is].EqualTo({"1:102/1", "2:101"}))
    End Sub

    <Test>
    Public Sub LandChittaFillsOnlineChitta()
        Dim sFile = SecuredFile("PUTHUR-ChittaR-1", "Chitta_New", {sChittaHead,
            New Object() {"7", 1, "ராமன்", "முருகன்", 1, 1},
            New Object() {"8", 1, "கோபால்", "வள்ளி", 2, 0}})

        Dim msgs = RunImport("importchitta", False, sFile)

        Assert.That(msgs, Has.Some.Contains("Chitta Imported Successfully"))
        Dim dt = Rows("Select C_PattaNo, C_OwnerName, C_GenCode, C_SeqNo from OnlineChitta Order by C_PattaNo")
        Assert.That(dt.Rows.Count, [Is].EqualTo(2))
        Assert.That(dt.Rows(0)("C_OwnerName"), [Is].EqualTo("முருகன்"))
        ' A generation code of 0 is stored as 2.
        Assert.That(Convert.ToInt32(dt.Rows(1)("C_GenCode")), [Is].EqualTo(2))
        Assert.That(Convert.ToInt32(dt.Rows(1)("C_SeqNo")), [Is].GreaterThan(0))
        Assert.That(VillDate("Chitta_Updated_On"), [Is].EqualTo(dFileDate))
    End Sub

    <Test>
    Public Sub NathamChittaFillsOnlineChittaN()
        Dim sFile = SecuredFile("PUTHUR-ChittaN-1", "Chitta_New", {sChittaHead,
            New Object() {"21", 1, "சேகர்", "கண்ணன்", 1, 1}})

        Dim msgs = RunImport("importchittanatham", False, sFile)

        Assert.That(msgs, Has.Some.Contains("Natham Chitta Imported Successfully"))
        Dim dt = Rows("Select C_PattaNo, C_RelationName from OnlineChittaN")
        Assert.That(dt.Rows.Count, [Is].EqualTo(1))
        Assert.That(dt.Rows(0)("C_PattaNo"), [Is].EqualTo("21"))
        Assert.That(dt.Rows(0)("C_RelationName"), [Is].EqualTo("சேகர்"))
        ' The single imported row is numbered 1.
        Assert.That(Rows("Select IDX from OnlineChittaN").Rows(0)(0), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub WorkbookWithoutTheSheetIsRefused()
        ' With the table empty beforehand, a count of 0 at the end shows the refused file wrote
        ' nothing.
        Exec("Delete from OnlineChitta")
        ' The sheet is named "Sheet1", not the "Chitta_New" the Chitta import looks for.
        Dim sFile = SecuredFile("PUTHUR-ChittaR-2", "Sheet1", {New Object() {"A", "B"}, New Object() {1, 2}})

        Dim msgs = RunImport("importchitta", False, sFile)

        Assert.That(msgs, Has.Some.Contains("Selected File is not a valid Chitta File !").And.Contains("Sheet Chitta_New not found !"))
        Assert.That(msgs, Has.None.Contains("Imported Successfully"))
        Assert.That(Rows("Select * from OnlineChitta").Rows.Count, [Is].EqualTo(0))
    End Sub

    Private Function RuralARegRows() As Object()()
        ' A Punchai field of patta 7, a Nanchai field of patta 8 with source code A1, and a
        ' poromboke field with a class name and no patta.
        Return {sARegHead,
            New Object() {"12", "1A", "12/1A", "புன்செய்", "கரிசல்", "1", "2.50", "", "7", "முருகன்", 1.25, 3.5, 1, 1, ""},
            New Object() {"13", "2", "13/2", "நன்செய்", "செம்மண்", "2", "5.00", "", "8", "வள்ளி", 0.8, 4.2, 2, 2, "A1"},
            New Object() {"14", "-", "14", "புறம்போக்கு", "", "", "", "மேய்க்கால்", "", "", 2.0, 0, 3, 3, ""}}
    End Function

    ''' <summary>A workbook with one sheet of these rows, secured into a .dvao file as the program reads it.</summary>
    Private Function SecuredFile(ByVal sName As String, ByVal sSheet As String, ByVal oRows As Object()()) As String
        Dim sXlsx = IO.Path.Combine(sWork, sName & ".xlsx")
        Using p As New ExcelPackage(New IO.FileInfo(sXlsx))
            Dim ws = p.Workbook.Worksheets.Add(sSheet)
            ' EPPlus cells are 1-based, hence r + 1 and c + 1; the first array row becomes the
            ' sheet's header row.
            For r = 0 To oRows.Length - 1
                For c = 0 To oRows(r).Length - 1
                    ws.Cells(r + 1, c + 1).Value = oRows(r)(c)
                Next
            Next
            p.Save()
        End Using
        Dim sFile = IO.Path.Combine(sWork, sName & ".dvao")
        ' Encrypt_Decrypt_File must report success; with True it writes sXlsx, secured, to sFile.
        Assert.That(New lanbeTra.clsLic().Encrypt_Decrypt_File(sXlsx, sFile, True), [Is].True)
        ' Stamped after the file is written so that its date is fixed, whatever day the test runs.
        IO.File.SetLastWriteTime(sFile, dFileDate)
        Return sFile
    End Function

    ''' <summary>
    ''' What an import command does once the file is chosen: frmWait gets the task, chkExp and the
    ''' file; once it is up, Start is pressed once and every message box is answered.
    ''' </summary>
    Private Function RunImport(ByVal sTask As String, ByVal blnAdangal As Boolean, ByVal sFile As String) As List(Of String)
        ' The program's default instance, i.e. the same frmWait object that its own menus use.
        Dim oWait As frmWait = DefaultForm("frmWait")
        oWait.sTask = sTask
        UI.Find(Of CheckBox)(oWait, "chkExp").Checked = blnAdangal
        ' The chosen file reaches frmWait through its Tag.
        oWait.Tag = sFile
        ' Start is pressed on the first tick after the form has loaded (frmWait's own Load runs first).
        Dim blnLoaded As Boolean = False, blnStarted As Boolean = False
        ' Added after frmWait's own Load handling is wired, so the flag is set only once that has
        ' run.
        AddHandler oWait.Load, Sub() blnLoaded = True
        ' A Windows Forms timer, whose Tick runs on the UI thread inside ShowDialog's message
        ' loop, so it can press Start on the open form.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 If blnLoaded AndAlso Not blnStarted Then
                                     ' The flag ensures Start is pressed only once, however many
                                     ' ticks follow.
                                     blnStarted = True
                                     GetType(frmWait).GetMethod("cmdStart_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oWait, {Nothing, EventArgs.Empty})
                                 End If
                             End Sub
        tmr.Start()
        Try
            ' ShowDialog blocks until frmWait closes; the message texts come back from Answer,
            ' which runs it.
            Return Answer(Sub() oWait.ShowDialog())
        Finally
            ' The timer is stopped even when the import throws, so no later tick presses Start on
            ' another form.
            tmr.Stop()
            tmr.Dispose()
        End Try
    End Function

    ''' <summary>The program's own default instance of a form (My.Forms).</summary>
    Private Function DefaultForm(ByVal sName As String) As Object
        ' MyProject.Forms is a static non-public property; the form is then read from its property
        ' of that name.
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
        ' The SQL text is passed as the assertion message, so a failed statement names itself.
        Assert.That(db.ExecuteQuery(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)), [Is].True, sSQL)
    End Sub

    Private Function Rows(ByVal sSQL As String) As DataTable
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        Return db.FillData(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection), False)
    End Function

    Private Function VillDate(ByVal sField As String) As Date
        ' .Date drops the time of day so the value compares with dFileDate at midnight.
        Return CDate(Rows("Select " & sField & " from Tbl_Vill Where VillCode = '101'").Rows(0)(0)).Date
    End Function

    <Test>
    Public Sub AdangalImportNumbersASurveyNumberThatStartsWithALetter()
        Dim sFile = SecuredFile("PUTHUR-ARegR-4", "AReg_New", {sARegHead,
            New Object() {"A12", "1", "A12/1", "புன்செய்", "", "", "", "", "7", "முருகன்", 1.25, 3.5, 1, 1, ""}})

        Dim msgs = RunImport("importadangal", True, sFile)

        Assert.That(msgs, Has.Some.Contains("Adangal Imported Successfully"))
        ' The leading letter of "A12/1" is dropped when its G_No is made, giving 12.
        Assert.That(Convert.ToInt32(Rows("Select G_No from Tbl_Adangal Where SF_No = 'A12/1'").Rows(0)(0)), [Is].EqualTo(12))
    End Sub

End Class
