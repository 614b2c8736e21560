' Drives the Settings dialog on a throwaway village, opening it the way a user does. The one-time
' set-up points APPDATA at a fresh temporary folder, starts the program, and makes and opens
' village 101. Before each test, AddFields empties eight village tables and inserts two fields.
' Each test hands its clicks to InSettings, which waits on a WinForms timer for the dialog, runs
' them, closes the dialog and returns the message-box texts; the test then checks the database
' through Value. Tbl_Mon, Tbl_Pref and Tbl_User are never emptied, so crop lists, the first month
' and the password carry from one test to the next.
Imports NUnit.Framework
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' The Settings dialog (frmSettings) as the main window's Settings button opens it, on a village made and
' opened through the village set-up: crops per month, the user's credentials, the Reset page and the
' Preferences page.
<TestFixture>
Public Class FrmSettingsTests

    <OneTimeSetUp>
    Public Sub OpenVillage()
        ' Both variables are set before Start, so the program it starts reads them.
        Environment.SetEnvironmentVariable("BROWSER", "true")
        ' A new folder per run, named with a 32-digit GUID, keeps the program's per-user files
        ' apart from any earlier run.
        Environment.SetEnvironmentVariable("APPDATA", IO.Path.Combine(IO.Path.GetTempPath(), "FrmSettingsTests_" & Guid.NewGuid().ToString("N")))
        Start()
        ' The backup folder that OK checks, which the build makes beside the program.
        IO.Directory.CreateDirectory(Folder & "Backup")
        ' Make creates the village with code 101, and Open then opens that same code.
        Make("101", "Puthur", "Omalur")
        Open("101")
    End Sub

    ''' <summary>A patta field (21/1) and a poromboke field (50) with no entries yet.</summary>
    <SetUp>
    Public Sub AddFields()
        ' Runs before every test, so each test starts with only the two fields below; tables
        ' outside this list keep whatever earlier tests wrote.
        For Each sTbl In {"Tbl_Adangal", "Tbl_Adangal_CropNew", "Tbl_Struct_Det", "Tbl_Enc_Det", "Tbl_Thandal_Det", "Tbl_Rain", "Tbl_Patta", "Tbl_PattaNames"}
            Exec("Delete from " & sTbl)
        Next
        ' G_No 21 with subdivision 1 gives SF_No '21/1'; field 50 has an empty subdivision and
        ' patta, so its SF_No is just '50'. OrdNo puts them in the order 1 and 2.
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (21, '21', '1', '21/1', 1, 1.25, '12', 1, 1)")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo, OrdNo) Values (50, '50', '', '50', 3, 2, '', 1, 2)")
    End Sub

    ''' <summary>Crop 20 taken off the first month and crop 30 added to the third: each month keeps its own, OK saves both, a reopen shows them.</summary>
    <Test>
    Public Sub CropsAreKeptPerMonthAndSaved()
        ' The month lists are read before the dialog opens, so the expected values come from
        ' whatever the village holds. Crops is a comma-separated list of codes, and MIdx is the
        ' month's position in the year. If code 30 were already in the third month, the expected
        ' list would hold it twice and the test would fail.
        Dim lFirst = Value("Select Crops from Tbl_Mon Where MIdx = 1").Split(","c).ToList()
        Dim lThird = Value("Select Crops from Tbl_Mon Where MIdx = 3").Split(","c).ToList()
        Dim sSecond = Value("Select Crops from Tbl_Mon Where MIdx = 2")
        Dim sShown As String = ""
        ' The step takes row 0 as the current month when the page opens. Moving to row 2 (the
        ' third month) and back to row 0 before reading the ticks shows that the grid reloads each
        ' month's own choice instead of keeping the last one.
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgAccts1
                                    Tick(f, "20", False)
                                    f.grdMonth.CurrentRow = f.grdMonth.Rows(2)
                                    Tick(f, "30", True)
                                    f.grdMonth.CurrentRow = f.grdMonth.Rows(0)
                                    sShown = Ticked(f)
                                    ' OK saves; InSettings closes the dialog afterwards only if it
                                    ' is still visible.
                                    f.cmdOK.PerformClick()
                                End Sub)
        Assert.That(lTexts, [Is].EqualTo({"Settings Saved Successfully !"}))
        ' The codes are compared as joined strings, so the grid must list them in the order they
        ' are stored; for a stored list 10,20,40 the expected text is 10,40.
        Assert.That(sShown, [Is].EqualTo(String.Join(",", lFirst.Where(Function(s) s <> "20"))))
        Assert.That(Value("Select Crops from Tbl_Mon Where MIdx = 1"), [Is].EqualTo(sShown))
        ' The second month was never touched, so its list must come back exactly as it was read.
        Assert.That(Value("Select Crops from Tbl_Mon Where MIdx = 2"), [Is].EqualTo(sSecond))
        ' Code 30 is expected at the end of the third month's list, after its existing codes.
        Assert.That(Value("Select Crops from Tbl_Mon Where MIdx = 3"), [Is].EqualTo(String.Join(",", lThird.Concat({"30"}))), "saved")
        ' A second opening reads the lists back from the database, and Cancel leaves them
        ' unchanged.
        InSettings(Sub(f)
                       f.Settings.SelectedPage = f.pgAccts1
                       f.grdMonth.CurrentRow = f.grdMonth.Rows(2)
                       sShown = Ticked(f)
                       f.cmdCancel.PerformClick()
                   End Sub)
        Assert.That(sShown, [Is].EqualTo(String.Join(",", lThird.Concat({"30"}))), "shown again")
    End Sub

    ''' <summary>
    ''' The changed password stays in the user table for the rest of the fixture, since AddFields
    ''' does not reset it.
    ''' </summary>
    <Test>
    Public Sub PasswordIsChangedAndTheNextLoginTakesIt()
        ' Both boxes hold the same text, so btnPass takes the update path.
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgReset
                                    f.txtPassword.Text = "secret9"
                                    f.txtConfirmPassword.Text = "secret9"
                                    f.btnPass.PerformClick()
                                End Sub)
        Assert.That(lTexts, [Is].EqualTo({"User Credentials Updated !"}))
        ' LogInAgain clears sUserIDX first, so the refusal of the old password and the empty
        ' message list for the new one each come from a fresh login.
        Assert.That(LogInAgain("admin"), [Is].EqualTo({"Invalid Credentials !!!"}))
        Assert.That(LogInAgain("secret9"), [Is].Empty)
        ' After the accepted login, sUserIDX holds the user name again, which shows the login
        ' really completed.
        Assert.That(sUserIDX, [Is].EqualTo("admin"))
    End Sub

    <Test>
    Public Sub MismatchedPasswordIsRefused()
        ' The stored value is compared exactly as it was read, so the test needs no knowledge of
        ' how passwords are kept.
        Dim sBefore = StoredPassword()
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgReset
                                    f.txtPassword.Text = "abc1"
                                    f.txtConfirmPassword.Text = "abc2"
                                    f.btnPass.PerformClick()
                                End Sub)
        Assert.That(lTexts, [Is].EqualTo({"Passwords do not match !"}))
        Assert.That(StoredPassword(), [Is].EqualTo(sBefore))
    End Sub

    ''' <summary>Only "poromboke crops" and "rain" ticked: the poromboke field's crop goes (its standing crop stays), and the rain entries.</summary>
    <Test>
    Public Sub ResetDeletesOnlyTheTickedEntries()
        ' Three crop rows are added for month 8: one on the patta field and two on the poromboke
        ' field, with codes 20 and 1. Afterwards 3 rows must become 2, since only the poromboke
        ' field's code 20 row goes.
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, CropMonth, CropIdx, CropExt) Values ('21/1', 8, 20, 0.5)")
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, CropMonth, CropIdx, CropExt) Values ('50', 8, 20, 0.5)")
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, CropMonth, CropIdx, CropExt) Values ('50', 8, 1, 0.25)")
        ' One row each goes into the structure, encroacher and thandal tables, whose boxes stay
        ' unticked.
        Exec("Insert Into Tbl_Struct_Det (SF_N, St_ID, St_Ext) Values ('50', 1, 0.1)")
        Exec("Insert Into Tbl_Enc_Det (SF_N, EncName) Values ('50', 'Ramu')")
        Exec("Insert Into Tbl_Thandal_Det (T_No, Ben_Name, Bill_Amt) Values (1, 'Ramu', 10)")
        Exec("Insert Into Tbl_Rain (RainDate, Remarks) Values ('2025-08-01', 'heavy')")
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgReset
                                    ' Every box is cleared first, so the two ticks below are the
                                    ' only ones whatever the page ticks by default; with none
                                    ' ticked, the Reset button must be disabled.
                                    For Each chk In {f.chkPatta, f.chkStanding, f.chkPor, f.chkPorSt, f.chkPorMem, f.chkThandal, f.chkRain, f.chkReg}
                                        chk.Checked = False
                                    Next
                                    Assert.That(f.btnReset.Enabled, [Is].False)
                                    f.chkPor.Checked = True
                                    f.chkRain.Checked = True
                                    f.btnReset.PerformClick()
                                    ' The button stays disabled while the reset runs. The loop
                                    ' pumps messages until it is enabled again, gives up after 30
                                    ' seconds, and sleeps 10 ms a pass to avoid spinning.
                                    Dim tEnd = Now.AddSeconds(30)
                                    While Not f.btnReset.Enabled AndAlso Now < tEnd
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(10)
                                    End While
                                End Sub)
        ' The confirmation comes first and is answered Yes; only then does the success message
        ' appear.
        Assert.That(lTexts, [Is].EqualTo({"Are you sure to delete the selected details ?", "Details Reset Successfully !"}))
        Assert.That(Value("Select Count(*) from Tbl_Adangal_CropNew Where SF_No = '21/1'"), [Is].EqualTo("1"))
        Assert.That(Value("Select CropIdx from Tbl_Adangal_CropNew Where SF_No = '50'"), [Is].EqualTo("1"))
        Assert.That(Value("Select Count(*) from Tbl_Adangal_CropNew"), [Is].EqualTo("2"))
        ' Each of these tables keeps its one row because its box stayed off.
        For Each sTbl In {"Tbl_Struct_Det", "Tbl_Enc_Det", "Tbl_Thandal_Det"}
            Assert.That(Value("Select Count(*) from " & sTbl), [Is].EqualTo("1"), sTbl)
        Next
        ' The rain row goes because its box was ticked.
        Assert.That(Value("Select Count(*) from Tbl_Rain"), [Is].EqualTo("0"))
    End Sub

    ''' <summary>Flags set the wrong way round for Tamil Unicode text and for text in the legacy font.</summary>
    <Test>
    Public Sub UnicodeFlagsAreRecomputed()
        ' Each row's flag starts opposite to its text: Tamil-script rows at 0 and legacy-font rows
        ' at 1. Every assertion below therefore checks a flipped value; for example, 21/1 goes
        ' from 0 to 1 and field 50 from 1 to 0.
        Exec("Update Tbl_Adangal Set Remarks = 'மழை', RemUni = 0 Where SF_No = '21/1'")
        Exec("Update Tbl_Adangal Set Remarks = 'kiH', RemUni = 1 Where SF_No = '50'")
        Exec("Insert Into Tbl_Patta (PattaNo, OwnerName, PattaUni) Values ('12', 'முருகன்', 0)")
        Exec("Insert Into Tbl_Patta (PattaNo, OwnerName, PattaUni) Values ('14', 'KUfd;', 1)")
        ' Tbl_PattaNames and Tbl_Enc_Det get only a Tamil-script row, so each needs a single value
        ' check.
        Exec("Insert Into Tbl_PattaNames (PattaNo, OwnerName, Patta_Uni) Values ('12', 'முருகன்', 0)")
        Exec("Insert Into Tbl_Enc_Det (SF_N, EncName, EncName_Uni) Values ('50', 'ராமு', 0)")
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgPrefer
                                    f.btnUnicode.PerformClick()
                                End Sub)
        Assert.That(lTexts, [Is].EqualTo({"Unicode Fonts Updated !"}))
        Assert.That(Value("Select RemUni from Tbl_Adangal Where SF_No = '21/1'"), [Is].EqualTo("1"))
        Assert.That(Value("Select RemUni from Tbl_Adangal Where SF_No = '50'"), [Is].EqualTo("0"))
        Assert.That(Value("Select PattaUni from Tbl_Patta Where PattaNo = '12'"), [Is].EqualTo("1"))
        Assert.That(Value("Select PattaUni from Tbl_Patta Where PattaNo = '14'"), [Is].EqualTo("0"))
        Assert.That(Value("Select Patta_Uni from Tbl_PattaNames"), [Is].EqualTo("1"))
        Assert.That(Value("Select EncName_Uni from Tbl_Enc_Det"), [Is].EqualTo("1"))
    End Sub

    ''' <summary>Run Prefer with "Run Old Preference also": the default steps number the patta names and mark fine extents, the old ones add the placeholder rows.</summary>
    <Test>
    Public Sub PreferenceStepsRun()
        ' A patta-names row whose numeric Patta_No is 0 while its text PattaNo is '14'; afterwards
        ' the numeric column must read 14.
        Exec("Insert Into Tbl_PattaNames (PattaNo, Patta_No, OwnerName) Values ('14', 0, 'KUfd;')")
        ' An extent with four decimals and UOM 0; afterwards UOM must read 1.
        Exec("Update Tbl_Adangal Set Ext = 1.2345, UOM = 0 Where SF_No = '21/1'")
        Dim lTexts = InSettings(Sub(f)
                                    f.Settings.SelectedPage = f.pgPrefer
                                    f.chkOldPref.Checked = True
                                    f.cmdPref.PerformClick()
                                End Sub)
        Assert.That(lTexts, [Is].EqualTo({"Preference Updated Successfully !"}))
        Assert.That(Value("Select Patta_No from Tbl_PattaNames"), [Is].EqualTo("14"))
        Assert.That(Value("Select UOM from Tbl_Adangal Where SF_No = '21/1'"), [Is].EqualTo("1"))
        ' Tbl_Adangal holds no row with G_No -1 after AddFields, so both counted rows come from
        ' the old preference steps.
        Assert.That(Value("Select Count(*) from Tbl_Adangal Where G_No = -1"), [Is].EqualTo("2"))
    End Sub

    ''' <summary>
    ''' Presses the main window's Settings button and runs the step in the dialog once it shows; the dialog is
    ''' closed afterwards if the step left it open. Answers each message box with Yes and returns their texts.
    ''' </summary>
    Private Function InSettings(ByVal stepInForm As Action(Of frmSettings)) As List(Of String)
        ' Exceptions in a timer tick would not reach NUnit, so the step's failure is kept here and
        ' rethrown once the Settings command returns.
        Dim oFailure As Exception = Nothing
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' Hidden instances are skipped; the handler waits for a visible
                                 ' dialog.
                                 Dim f = Application.OpenForms.OfType(Of frmSettings)().FirstOrDefault(Function(x) x.Visible)
                                 If f Is Nothing Then Exit Sub
                                 ' The timer is stopped before the step runs, because message
                                 ' boxes shown by the step pump messages and would otherwise fire
                                 ' this handler again and rerun the step.
                                 tmr.Stop()
                                 Try
                                     stepInForm(f)
                                 Catch ex As Exception
                                     oFailure = ex
                                 End Try
                                 ' The step may already have closed the dialog with OK or Cancel,
                                 ' so Close is skipped on a disposed or hidden form.
                                 If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                             End Sub
        tmr.Start()
        ' The timer ticks on the UI thread, so the step runs while the Settings command is still
        ' pumping messages for its dialog and this call has not yet returned.
        Dim lTexts = Answer(Sub() Global.CalroNia.Modern.My.MyProject.Forms.FrmMain.btnSettings.PerformClick(), DialogResult.Yes)
        tmr.Dispose()
        ' Wrapping keeps the original exception as InnerException and marks it as raised inside
        ' the dialog.
        If oFailure IsNot Nothing Then Throw New Exception("in Settings", oFailure)
        Return lTexts
    End Function

    Private Sub Tick(ByVal f As frmSettings, ByVal sCode As String, ByVal blnOn As Boolean)
        ' First throws when no row has the code, so a code missing from the grid fails the test
        ' instead of being ignored. colSel is the tick box and colCode the crop code.
        f.grdDet.Rows.Cast(Of GridViewRowInfo).First(Function(r) CStr(r.Cells("colCode").Value) = sCode).Cells("colSel").Value = blnOn
    End Sub

    Private Function Ticked(ByVal f As frmSettings) As String
        ' CBool of an empty cell is False. Codes come in grid row order, joined by commas, and the
        ' result is empty when nothing is ticked.
        Return String.Join(",", f.grdDet.Rows.Cast(Of GridViewRowInfo).Where(Function(r) CBool(r.Cells("colSel").Value)).Select(Function(r) CStr(r.Cells("colCode").Value)))
    End Function

    ''' <summary>Logs in again on the login window as admin (as after a restart); returns the texts of the message boxes.</summary>
    Private Function LogInAgain(ByVal sPass As String) As List(Of String)
        ' Cleared so that only a login that succeeds now can set it again.
        sUserIDX = ""
        ' The program's default login window is reused and shown modelessly; its fields are found
        ' by name and filled before OK is pressed.
        Dim frm = Global.CalroNia.Modern.My.MyProject.Forms.frmLogin
        frm.Show()
        Find(Of Control)(frm, "txtUser").Text = "admin"
        Find(Of Control)(frm, "txtPass").Text = sPass
        Return Answer(AddressOf frm.btnOK.PerformClick)
    End Function

    Private Function StoredPassword() As String
        ' Tbl_User is read through the user connection string. Finally restores the default
        ' connection string even when the query throws, so later Exec and Value calls reach the
        ' village tables again.
        DefUserConnectionString()
        Try
            ' Only the row with ID 1 is read.
            Return Value("Select UserPass from Tbl_User Where ID = 1")
        Finally
            DefConnectionString()
        End Try
    End Function

    ''' <summary>January chosen as the first month of the year: the months are numbered 1 to 12, all in the Fasli's year.</summary>
    <Test>
    Public Sub JanuaryFirstNumbersTheMonthsOnceInOneYear()
        ' Builds MIdx/Yr for calendar months 1 to 12 in calendar order, joining the two columns
        ' inside the query. It runs when called after the save, not when it is defined.
        Dim sMonths = Function() String.Join(",", Enumerable.Range(1, 12).Select(Function(m) Value("Select MIdx & '/' & Yr from Tbl_Mon Where Monthh = " & m)))
        ' Val gives 0 for an empty or non-numeric value, which the restore below treats as no
        ' setting.
        Dim iFrom = CInt(Val(Value("Select FromMon from Tbl_Pref Where PIdx = 1")))
        Dim lTexts = InSettings(Sub(f)
                                    f.cboMonthh.SelectedValue = 1
                                    f.cmdOK.PerformClick()
                                End Sub)
        ' Read before the restore, which rewrites the months.
        Dim sSaved = sMonths()
        ' Back to the first month it had.
        InSettings(Sub(f)
                       ' Falls back to 7 when no positive first month was stored.
                       f.cboMonthh.SelectedValue = If(iFrom > 0, iFrom, 7)
                       f.cmdOK.PerformClick()
                   End Sub)
        ' The asserts run after the restore, so a failing check cannot leave January as the first
        ' month for later tests.
        Assert.That(lTexts, [Is].EqualTo({"Settings Saved Successfully !"}))
        ' Every month must sit at the index of its calendar number and in the same year; with a
        ' Fasli of 1436 the expected text is 1/2026,2/2026 and so on to 12/2026.
        Assert.That(sSaved, [Is].EqualTo(String.Join(",", Enumerable.Range(1, 12).Select(Function(m) m & "/" & (Val(Fasli) + 590)))))
    End Sub

End Class
