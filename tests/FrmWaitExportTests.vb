' Runs the program's export commands end to end against a database built in a temporary work
' folder. The one-time set-up copies the templates, PDFs and Config.ini from the source tree, and
' builds the database by piping the shipped schema into sqlite3. It also puts a do-nothing
' explorer.exe first on PATH and writes the program's module-level globals by reflection. Each
' test inserts rows with Exec, calls a main-window handler through RunFromMain, whose timer drives
' the export dialog and frmWait, and then reads the workbook or PDF produced. All tests share one
' database, and no table is emptied between them except where a test deletes rows itself.
Imports System.Reflection
Imports NUnit.Framework
Imports OfficeOpenXml
Imports CalroNia.Modern

' frmWait's export jobs, each started from the main window's command as a user starts it (Start pressed,
' every message answered), on rows inserted here into a village database made from the shipped schema.
<TestFixture>
Public Class FrmWaitExportTests

    ''' <summary>
    ''' The program's assembly, from which every reflected type, field and method is taken.
    ''' </summary>
    Private ReadOnly oApp As Assembly = GetType(FrmMain).Assembly
    ''' <summary>
    ''' Root of the temporary copy; it is deleted whole after the fixture.
    ''' </summary>
    Private sWork As String
    ''' <summary>
    ''' The folder the spreadsheet exports are read from.
    ''' </summary>
    Private sOut As String

    <OneTimeSetUp>
    Public Sub OpenVillage()
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        ' Climbs from the test output folder until it reaches the folder holding the solution
        ' file.
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Dim sSrc = IO.Path.Combine(sRoot, "001_CalroNiaModern", "src")
        ' A fresh GUID-named folder per run, so runs never reuse each other's files.
        sWork = IO.Path.Combine(IO.Path.GetTempPath(), "FrmWaitExportTests_" & Guid.NewGuid().ToString("N"))
        For Each sDir In {"Template", "PDFs"}
            IO.Directory.CreateDirectory(IO.Path.Combine(sWork, sDir))
            ' Templates and PDFs are copied flat, one folder level deep.
            For Each f In IO.Directory.GetFiles(IO.Path.Combine(sSrc, sDir))
                IO.File.Copy(f, IO.Path.Combine(sWork, sDir, IO.Path.GetFileName(f)))
            Next
        Next
        IO.File.Copy(IO.Path.Combine(sSrc, "Config.ini"), IO.Path.Combine(sWork, "Config.ini"))
        ' The program's per-user data goes inside the work folder, so deleting that folder removes
        ' it too.
        Environment.SetEnvironmentVariable("APPDATA", IO.Path.Combine(sWork, "AppData"))
        ' The program shows a finished file with explorer.exe; here that is a command that does nothing.
        Dim sBin = IO.Path.Combine(sWork, "bin")
        IO.Directory.CreateDirectory(sBin)
        ' A shell script written with LF line endings only, so the shebang line is read correctly.
        IO.File.WriteAllText(IO.Path.Combine(sBin, "explorer.exe"), "#!/bin/sh" & vbLf & "exit 0" & vbLf)
        ' Waits for chmod, so the script is executable before any export tries to start it.
        Process.Start("chmod", "+x """ & IO.Path.Combine(sBin, "explorer.exe") & """").WaitForExit()
        ' Put first on PATH, so this script is found before any real program of that name.
        Environment.SetEnvironmentVariable("PATH", sBin & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))

        ' The database is a SQLite file despite the .mdb name, and its name begins with the Fasli
        ' set below.
        Dim sDB = IO.Path.Combine(sWork, "1436_VillAccts.mdb")
        ' -bail makes sqlite3 stop at the first failing statement, and UseShellExecute must be
        ' False for standard input to be redirected.
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sDB & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sSrc, "Data", "Data.sql")))
            ' Closing standard input sends end of input so sqlite3 exits; WaitForExit keeps the
            ' file from being opened before the schema is written.
            p.StandardInput.Close()
            p.WaitForExit()
        End Using

        Dim gen As New lanbeTra.clsGen With {.AppPath = sWork & "/", .AppName = "CalroNia"}
        SetGlobal("cGen", gen)
        ' The connection string carries an empty password, matching dbPWD below.
        SetGlobal("cDB", New lanbeTra.clsDB With {.ConnectionString = "Data Source=" & sDB & ";Password="})
        ' The shared connection object: Exec passes it with every statement, and the tear-down
        ' disposes it.
        SetGlobal("CN", JetSqlite.JetSqliteFactory.Instance.CreateConnection())
        SetGlobal("cIni", New lanbeTra.clsINI)
        SetGlobal("sINI", IO.Path.Combine(sWork, "Config.ini"))
        SetGlobal("dbFile", sDB)
        SetGlobal("dbPWD", "")
        ' Fasli, VillNo, TalukE and VillCode are the values that reappear in the output paths and
        ' file names the tests read, such as 1-1436-RainFall.xlsx under Exported/Taluk1/101.
        SetGlobal("Fasli", "1436")
        SetGlobal("VillCode", "101")
        SetGlobal("VillNo", 1)
        SetGlobal("VillNameWithCode", "Puthur")
        SetGlobal("TalukE", "Taluk1")
        SetGlobal("Taluk", "Taluk1")
        SetGlobal("District", "District1")
        SetGlobal("FullVer", "1")
        SetGlobal("blnLicensed", False)
        SetGlobal("softBackColor", Color.SkyBlue)
        ' Invoked after every global above is set; the method is non-public, so it is reached with
        ' NonPublic binding flags.
        oApp.GetType("CalroNia.Modern.modGen").GetMethod("Create_Queries", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        ' Built from the same taluk and village values set above.
        sOut = IO.Path.Combine(sWork, "Exported", "Taluk1", "101")
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveVillage()
        ' The connection is disposed first, so the database file is not held when the folder is
        ' deleted.
        CType(GetGlobal("CN"), IDisposable).Dispose()
        IO.Directory.Delete(sWork, True)
    End Sub

    <Test>
    Public Sub RainReportListsTheDaysEntered()
        ' Entered out of date order: 3 August first, then 20 July.
        Exec("Insert Into Tbl_Rain (RainDate, Remarks, RainDesc) Values (" & TrimD(New Date(2026, 8, 3)) & ", '12 mm', 'Light showers')")
        Exec("Insert Into Tbl_Rain (RainDate, Remarks, RainDesc) Values (" & TrimD(New Date(2026, 7, 20)) & ", '30 mm', '')")

        Dim msgs = RunFromMain("mnuRainRep_Click")

        Assert.That(msgs, Has.Some.Contains("Rain Fall Details Exported"))
        Using p As New ExcelPackage(New IO.FileInfo(IO.Path.Combine(sOut, "1-1436-RainFall.xlsx")))
            Dim ws = p.Workbook.Worksheets(1)
            ' Rows follow date order, so 20 July lands in row 4 and 3 August in row 5 although it
            ' was inserted first; dates show as dd/MM/yyyy.
            Assert.That(ws.Cells("B4").Text, [Is].EqualTo("20/07/2026"))
            Assert.That(ws.Cells("C4").Text, [Is].EqualTo("30 mm"))
            Assert.That(ws.Cells("B5").Text, [Is].EqualTo("03/08/2026"))
            Assert.That(ws.Cells("D5").Text, [Is].EqualTo("Light showers"))
            ' The line after the last entry counts the days, so two entries give 2.
            Assert.That(ws.Cells("A6").Text, [Is].EqualTo("Days"))
            Assert.That(Convert.ToDouble(ws.Cells("B6").Value), [Is].EqualTo(2))
        End Using
    End Sub

    <Test>
    Public Sub Account14ChargesTheEncroachedExtent()
        ' One encroacher (B-Memo 0/7) on poromboke 5/1 with a house of 0.25 and a receipt of 13.
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, LClass, PattaNo, VillNo) Values (5, '5', '1', '5/1', 3, 0.5, 1, '', 1)")
        Exec("Insert Into Tbl_Enc_Det (SF_N, SlNo, EncName, Sl_No, BMemo_No) Values ('5/1', 1, 'Kannan', 7, 7)")
        ' The house extent of 0.25 is what column E must show, rather than the field's extent of
        ' 0.5.
        Exec("Insert Into Tbl_Struct_Det (SF_N, SlNo, OrdNo, St_ID, St_Ext) Values ('5/1', 1, 1, 1, 0.25)")
        ' Its Patta_BMem_No '0/7' is the value column C must show, and bill and receipt are both
        ' 13.
        Exec("Insert Into Tbl_Thandal_Det (T_No, Patta_BMem_No, Ben_Name, Recp_No, Recp_Date, Recp_Amt, VillNo, OrdNo, Bill_Amt, BookNo) Values (1, '0/7', 'Kannan', 'B1', " & TrimD(New Date(2026, 8, 10)) & ", 13, 1, 1, 13, 1)")

        Dim msgs = RunFromMain("btnAcct14_Click")

        Assert.That(msgs, Has.Some.Contains("Account 14 Details Exported"))
        Using p As New ExcelPackage(New IO.FileInfo(IO.Path.Combine(sOut, "1-1436-Acct14.xlsx")))
            Dim ws = p.Workbook.Worksheets(1)
            Assert.That(ws.Cells("C4").Text, [Is].EqualTo("0/7"))
            Assert.That(ws.Cells("D4").Text, [Is].EqualTo("Kannan"))
            Assert.That(Convert.ToDouble(ws.Cells("E4").Value), [Is].EqualTo(0.25))
            Assert.That(Convert.ToDouble(ws.Cells("F4").Value), [Is].EqualTo(13))
            Assert.That(ws.Cells("H4").Text, [Is].EqualTo("10/08/2026"))
            Assert.That(Convert.ToDouble(ws.Cells("J4").Value), [Is].EqualTo(0))
            ' The total at I6 equals the single receipt of 13.
            Assert.That(Convert.ToDouble(ws.Cells("I6").Value), [Is].EqualTo(13))
        End Using
    End Sub

    <Test>
    Public Sub ThandalTotalsTheReceipts()
        ' Emptied first, since the Account 14 test may already have left a thandal row.
        Exec("Delete from Tbl_Thandal_Det")
        ' Bills of 60 and 25.5 against receipts of 50 and 25.5.
        Exec("Insert Into Tbl_Thandal_Det (T_No, Patta_BMem_No, Ben_Name, Recp_No, Recp_Date, Recp_Amt, VillNo, OrdNo, Bill_Amt, BookNo) Values (1, '12', 'Raman', 'R1', " & TrimD(New Date(2026, 8, 2)) & ", 50, 1, 1, 60, 1)")
        Exec("Insert Into Tbl_Thandal_Det (T_No, Patta_BMem_No, Ben_Name, Recp_No, Recp_Date, Recp_Amt, VillNo, OrdNo, Bill_Amt, BookNo) Values (2, '14', 'Selvi', 'R2', " & TrimD(New Date(2026, 9, 5)) & ", 25.5, 1, 1, 25.5, 1)")

        Dim msgs = RunFromMain("btnThandal_Click_1")

        Assert.That(msgs, Has.Some.Contains("Thandal Details Exported"))
        Using p As New ExcelPackage(New IO.FileInfo(IO.Path.Combine(sOut, "1-1436-Thandal.xlsx")))
            Dim ws = p.Workbook.Worksheets(1)
            Assert.That(ws.Cells("C4").Text, [Is].EqualTo("31/07/2026"))
            Assert.That(ws.Cells("D4").Text, [Is].EqualTo("R1"))
            Assert.That(ws.Cells("G5").Text, [Is].EqualTo("Selvi"))
            ' Totals row: bills 60 + 25.5 = 85.5 and receipts 50 + 25.5 = 75.5.
            Assert.That(Convert.ToDouble(ws.Cells("H7").Value), [Is].EqualTo(85.5))
            Assert.That(Convert.ToDouble(ws.Cells("I7").Value), [Is].EqualTo(75.5))
        End Using
    End Sub

    <Test>
    Public Sub MobileAdangalWritesEveryLandTypeIntoOnePdf()
        ' Replaces all fields and pattas with the three fields set up by AddFields.
        AddFields()

        ' Only the mobile box is ticked in the export dialog.
        Dim msgs = RunFromMain("btnAdangal_Click", Sub(dlg) UI.Find(Of CheckBox)(dlg, "chkMobile").Checked = True)

        Assert.That(msgs, Has.Some.Contains("Adangal for Mobile Exported"))
        Dim sPDF = IO.Path.Combine(sWork, "Adangal", "Taluk1", "101", "1-1436-101-Adangal-Mobile.pdf")
        ' No password is passed, so the mobile PDF must open without one.
        Dim sText = PdfText(sPDF, Nothing)
        ' Literal strings in PDF content streams are written in parentheses, so (21) and (36) find
        ' the shown text 21 and 36: one field of each land type in the one file.
        Assert.That(sText, Does.Contain("(21)").And.Contain("(36)"))
        ' Extent 1.2345 is shown as 1.23.45, and the patta number appears padded before its owner
        ' name.
        Assert.That(sText, Does.Contain("(1.23.45)").And.Contain("(12    Raman)"))
    End Sub

    <Test>
    Public Sub AdangalBookJoinsPrefaceBlankSetsAndSheets()
        AddFields()

        ' All three land-type boxes are ticked, so the book holds every sheet.
        Dim msgs = RunFromMain("btnAdangal_Click", Sub(dlg)
                                                       For Each sBox In {"chkPunchai", "chkNanchai", "chkPorom"}
                                                           UI.Find(Of CheckBox)(dlg, sBox).Checked = True
                                                       Next
                                                   End Sub)

        Assert.That(msgs, Has.Some.Contains("Adangal Exported Successfully"))
        Dim sBook = IO.Path.Combine(sWork, "Adangal", "Taluk1", "101", "1-1436-101-Adangal.pdf")
        ' The message texts go into the failure message, so a missing book shows what the program
        ' reported.
        Assert.That(IO.File.Exists(sBook), [Is].True, String.Join(" | ", msgs))
        ' The book is sealed with the password its merging routines read it with.
        Using r As New iTextSharp.text.pdf.PdfReader(sBook, Text.Encoding.ASCII.GetBytes("calronia"))
            ' Certificate and two white pages, then per sheet a blank set, its pages and three blank sets.
            Assert.That(r.NumberOfPages, [Is].GreaterThanOrEqualTo(3 + 2 * 5))
            ' The numbered pages (odd, from the fifth) hold the default page-number position (530, 800).
            Assert.That(Enumerable.Range(5, r.NumberOfPages - 4).Where(Function(i) i Mod 2 = 1).Select(Function(i) r.GetPageSizeWithRotation(i)).Where(Function(p) p.Width < 530 Or p.Height < 800), [Is].Empty)
        End Using
        ' The same password is needed again to read the text.
        Dim sText = PdfText(sBook, "calronia")
        ' CERTIFICATE comes from the front page; (21) and (36) come from the sheets.
        Assert.That(sText, Does.Contain("CERTIFICATE").And.Contain("(21)").And.Contain("(36)"))
    End Sub

    ''' <summary>Two Punchai fields and one Nanchai field with their pattas.</summary>
    Private Sub AddFields()
        ' Emptying both tables first means the Adangal tests see only these rows, whatever the
        ' other tests inserted.
        Exec("Delete from Tbl_Adangal")
        Exec("Delete from Tbl_Patta")
        ' Patta_No holds the number of each text PattaNo.
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('12', 12, 'Raman'), ('14', 14, 'Selvi')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (21, '21', '1', '21/1', 1, 1.2345, 4.5, '12', 1, 1)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (22, '22', '', '22', 1, 0.5, 2, '14', 1, 2)")
        ' 36/2A has LType 2 and the other two fields LType 1.
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo) Values (36, '36', '2A', '36/2A', 2, 0.75, 9, '12', 1, 3)")
    End Sub

    ''' <summary>
    ''' Runs a main-window command. While it runs, the export dialog (if it opens) gets its options
    ''' from chooseExport and OK, frmWait's Start handler runs once, and every message box is answered.
    ''' </summary>
    Private Function RunFromMain(ByVal sHandler As String, Optional ByVal chooseExport As Action(Of Form) = Nothing) As List(Of String)
        ' Each flag makes its form's handling happen once per call, however many ticks see the
        ' form.
        Dim blnChosen As Boolean = False, blnStarted As Boolean = False
        ' The handler runs on the program's own default instance of the main window.
        Dim oMain As Object = DefaultForm("FrmMain")
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' A snapshot of the open forms, since handling one can open or
                                 ' close others while the loop runs.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Not frm.Visible Then Continue For
                                     If TypeOf frm Is FrmAdangalExport AndAlso Not blnChosen Then
                                         blnChosen = True
                                         ' Callers whose command opens the export dialog pass
                                         ' chooseExport, which ticks the options before OK.
                                         chooseExport(frm)
                                         UI.Find(Of Button)(frm, "cmdOK").PerformClick()
                                     ElseIf TypeOf frm Is frmWait AndAlso Not blnStarted Then
                                         ' Start's own handler: under Mono a press on Start (DialogResult Cancel) closes the dialog before the job runs.
                                         blnStarted = True
                                         GetType(frmWait).GetMethod("cmdStart_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {Nothing, EventArgs.Empty})
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            ' The handler is found whether it is Private or Public, and is called with a Nothing
            ' sender. The timer ticks while the command's dialogs run their message loops, which
            ' is how they are driven while this call is still blocked.
            Return Answer(Sub() GetType(FrmMain).GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(oMain, {Nothing, EventArgs.Empty}))
        Finally
            ' Finally stops the timer even when the handler throws, so it cannot act on the next
            ' test's forms.
            tmr.Stop()
            tmr.Dispose()
        End Try
    End Function

    ''' <summary>The program's own default instance of a form (My.Forms).</summary>
    Private Function DefaultForm(ByVal sName As String) As Object
        ' My.MyProject is not public outside the program, hence the NonPublic lookup of its Forms
        ' property.
        Dim oForms = oApp.GetType("CalroNia.Modern.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        ' Reading a My.Forms property gives that form's default instance, creating one if none
        ' exists.
        Return oForms.GetType().GetProperty(sName).GetValue(oForms)
    End Function

    Private Sub SetGlobal(ByVal sName As String, ByVal oValue As Object)
        ' Only public fields are found; an unknown or non-public name gives Nothing, and SetValue
        ' then fails.
        oApp.GetType("CalroNia.Modern.modGen").GetField(sName).SetValue(Nothing, oValue)
    End Sub

    Private Function GetGlobal(ByVal sName As String) As Object
        Return oApp.GetType("CalroNia.Modern.modGen").GetField(sName).GetValue(Nothing)
    End Function

    Private Sub Exec(ByVal sSQL As String)
        Dim db As lanbeTra.clsDB = GetGlobal("cDB")
        ' ExecuteQuery must return True. The statement is the failure message, so a bad insert
        ' shows which SQL failed.
        Assert.That(db.ExecuteQuery(sSQL, CType(GetGlobal("CN"), Data.Common.DbConnection)), [Is].True, sSQL)
    End Sub

    Private Function TrimD(ByVal d As Date) As String
        ' ToShortDateString follows the current culture. The result is spliced into the SQL
        ' unquoted, so it must already be a complete date literal.
        Return CType(GetGlobal("cGen"), lanbeTra.clsGen).TrimD(d.ToShortDateString())
    End Function

    ''' <summary>The text drawn on every page: the decoded page contents and the forms they draw (imported pages).</summary>
    Private Function PdfText(ByVal sFile As String, ByVal sPassword As String) As String
        Dim sb As New Text.StringBuilder
        ' A Nothing password opens the file without one.
        Using r As New iTextSharp.text.pdf.PdfReader(sFile, If(sPassword Is Nothing, Nothing, Text.Encoding.ASCII.GetBytes(sPassword)))
            For i As Integer = 1 To r.NumberOfPages
                ' Content streams are decoded as ASCII; the tests search only for the literal
                ' strings that the text operators draw.
                sb.Append(Text.Encoding.ASCII.GetString(r.GetPageContent(i)))
                ' Pages whose content only draws imported forms keep their text inside those
                ' forms.
                AddForms(r.GetPageN(i), sb)
            Next
        End Using
        Return sb.ToString()
    End Function

    Private Sub AddForms(ByVal oOwner As iTextSharp.text.pdf.PdfDictionary, ByVal sb As Text.StringBuilder)
        ' Resources may be an indirect reference, so GetPdfObject resolves it before the cast.
        Dim res = TryCast(iTextSharp.text.pdf.PdfReader.GetPdfObject(oOwner.Get(iTextSharp.text.pdf.PdfName.Resources)), iTextSharp.text.pdf.PdfDictionary)
        If res Is Nothing Then Return
        Dim xobj = TryCast(iTextSharp.text.pdf.PdfReader.GetPdfObject(res.Get(iTextSharp.text.pdf.PdfName.Xobject)), iTextSharp.text.pdf.PdfDictionary)
        If xobj Is Nothing Then Return
        ' Each XObject stream's bytes are appended and then searched for its own forms, so forms
        ' nested inside forms are included too.
        For Each k In xobj.Keys
            Dim s = TryCast(iTextSharp.text.pdf.PdfReader.GetPdfObject(xobj.Get(k)), iTextSharp.text.pdf.PrStream)
            If s Is Nothing Then Continue For
            sb.Append(Text.Encoding.ASCII.GetString(iTextSharp.text.pdf.PdfReader.GetStreamBytes(s)))
            AddForms(s, sb)
        Next
    End Sub

End Class
