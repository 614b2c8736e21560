Imports NUnit.Framework
Imports CalroNia.Modern

' The way from the start to an opened village, through the program's own forms as it joins them: the
' login (the first form), the main window with its welcome screen, the village set-up (frmConfig) that
' creates a village from Data.dat and opens it, and the main window's closing question. Each test starts
' the program afresh in a new program folder (Village.Start).
' The Yes answer to the closing question ends the program (AppClose calls End, which would end the test
' run): it is left to the run from the README's start command.
<TestFixture>
Public Class StartTests

    Private ReadOnly Property Forms As Object
        Get
            Return Global.CalroNia.Modern.My.MyProject.Forms
        End Get
    End Property

    <Test>
    Public Sub LogInRefusesEmptyFields()
        Start()
        Assert.That(LogIn("", "admin"), [Is].EqualTo({"Please Enter both Username and Password !!!"}))
        Assert.That(LogIn("admin", ""), [Is].EqualTo({"Please Enter both Username and Password !!!"}))
        Assert.That(sUserIDX, [Is].Null.Or.Empty)
        Assert.That(Forms.frmLogin.Visible, [Is].True)
    End Sub

    <Test>
    Public Sub LogInRefusesAWrongPassword()
        Start()
        Assert.That(LogIn("admin", "admin1"), [Is].EqualTo({"Invalid Credentials !!!"}))
        Assert.That(sUserIDX, [Is].Null.Or.Empty)
        Assert.That(Forms.frmLogin.Visible, [Is].True)
    End Sub

    <Test>
    Public Sub LogInWithTheShippedUserOpensTheMainWindowAndTheVillageSetUp()
        Start()
        Dim lCodes As New List(Of String)
        Dim blnEditing As Boolean
        Dim lTexts = LogIn("admin", "admin", Sub(frm)
                                                 blnEditing = frm.btnSave.Visible
                                                 For Each row As Telerik.WinControls.UI.GridViewRowInfo In frm.grdDet.Rows
                                                     lCodes.Add(Trim(CStr(If(row.Cells(0).Value, ""))))
                                                 Next
                                                 frm.btnExit.PerformClick()
                                             End Sub)
        Assert.That(sUserIDX, [Is].EqualTo("admin"))
        Assert.That(DirectCast(Forms.FrmMain, Form).Visible, [Is].True)
        Assert.That(DirectCast(Forms.frmWelcome, Form).Visible, [Is].True)
        Assert.That(DirectCast(Forms.frmWelcome, Form).MdiParent, [Is].SameAs(Forms.FrmMain))
        ' The set-up opened for editing, listing no village; leaving it asks first.
        Assert.That(blnEditing, [Is].True)
        Assert.That(lCodes.All(Function(s) s = ""), [Is].True, String.Join(",", lCodes))
        Assert.That(lTexts, [Is].EqualTo({"Are you sure to Exit ?"}))
    End Sub

    <Test>
    Public Sub CreateVillageBuildsItsDatabaseFromDataDat()
        Start()
        Assert.That(Make("101", "Puthur", "Salem", "Salem"), [Is].EqualTo({"Database Configured Successfully !", "Are you sure to Exit ?"}))
        Dim sDB = Folder & "Data/Salem/101/" & Fasli & "_VillAccts.mdb"
        Assert.That(IO.File.Exists(sDB), [Is].True, sDB)
        Assert.That(cIni.IniRead(sINI, "Village", "Nos", ""), [Is].EqualTo("1"))
        Assert.That(cIni.IniRead(sINI, "Village", "Vill1", ""), [Is].EqualTo("101|Puthur|Salem|Salem|Puthur|Salem|Salem|0|1"))
        Assert.That(cIni.IniRead(sINI, "DB", "Configured", ""), [Is].EqualTo("1"))
        Assert.That(blnConfig, [Is].False)
        ' The blank database of Data.dat, its Tbl_Vill row made this village's.
        Assert.That(cDB.TableExists(CN, "Tbl_Adangal"), [Is].True)
        Assert.That(Value("Select Count(*) from Tbl_Vill"), [Is].EqualTo("1"))
        Assert.That(Value("Select VillageE & '|' & TalukE & '|' & Fasli & '|' & VillNo from Tbl_Vill Where VillCode = '101'"), [Is].EqualTo("Puthur|Salem|" & Fasli & "|0"))
    End Sub

    <Test>
    Public Sub OpenVillageShowsItInTheMainWindowAsTheTrialVersion()
        Start()
        Make("101", "Puthur", "Salem", "Salem")
        Dim lTexts = Open("101")
        Assert.That(lTexts, [Is].EqualTo({"CalroNia Software is not Licensed for this Village !" & vbNewLine &
                    "but you can use this Software as Trial Version ..." & vbNewLine & vbNewLine &
                    "Contact System Administrator for Licensing !!!"}))
        Dim frmMain As FrmMain = Forms.FrmMain
        Assert.That(frmMain.Text, Does.Contain("Fasli - " & Fasli))
        Assert.That(frmMain.lblVillE.Text, [Is].EqualTo("101.PUTHUR"))
        Assert.That(frmMain.lblTalukE.Text, [Is].EqualTo("Salem"))
        Assert.That(frmMain.lblDistE.Text, [Is].EqualTo("Salem"))
        Assert.That(frmMain.lblFasli.Text, [Is].EqualTo("gryp : " & Fasli))
        ' The status strip keeps its designed one-line height.
        Assert.That(frmMain.RadStatusStrip1.Height, [Is].EqualTo(28))
        Assert.That(frmMain.MainMenu.Enabled And frmMain.TB1.Enabled And frmMain.Timer1.Enabled, [Is].True)
        Assert.That(DirectCast(Forms.frmWelcome, frmWelcome).lblTrial.Text, [Is].EqualTo("Trial Version"))
        Assert.That(blnLicensed, [Is].False)
        Assert.That(blnOnlineRecs, [Is].True)
        Assert.That(DirectCast(Forms.frmWelcome, Form).Enabled, [Is].True)
        Assert.That(dbFile, [Is].EqualTo(Folder & "Data\Salem\101\" & Fasli & "_VillAccts.mdb"))
        Assert.That(Value("Select OpenCount from Tbl_Vill Where VillCode = '101'"), [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub ClosingTheMainWindowAsksFirstAndNoKeepsItOpen()
        Start()
        LogIn()
        Dim frmMain As FrmMain = Forms.FrmMain
        Assert.That(Answer(AddressOf frmMain.Close, DialogResult.No), [Is].EqualTo({"Are you sure to Exit CalroNia Modern Software ?"}))
        Assert.That(frmMain.Visible And Not frmMain.IsDisposed, [Is].True)
    End Sub

    ''' <summary>The Tamil names typed in Unicode are saved in the codes of the Diamond font, letter for letter.</summary>
    <Test>
    Public Sub TamilNamesAreSavedInTheDiamondFontCodes()
        Start()
        Make("101", "Lebbaikudikadu", "Jayankondam", "Thiruvur", sNameT:="லெப்பைக்குடிக்காடு", sTalukT:="ஜெயங்கொண்டம்", sDistrictT:="திருவூர்")
        Assert.That(Value("Select Village & '|' & Taluk & '|' & District from Tbl_Vill Where VillCode = '101'"), [Is].EqualTo("byg;igf;Fof;fhL|b$aA;bfhz;lk;|jpUt{u;"))
        ' The long u after ட keeps its own code, as after த.
        Make("102", "Kudur", "Jayankondam", "Thiruvur", sNameT:="கூடூர்")
        Assert.That(Value("Select Village from Tbl_Vill Where VillCode = '102'"), [Is].EqualTo("TL]u;"))
    End Sub

    ''' <summary>
    ''' The first opening of a village whose year starts in January and whose poromboke field holds its structures
    ''' as text: the months are numbered 1-12 in one year, and each structure becomes a row in its own place.
    ''' </summary>
    <Test>
    Public Sub FirstOpenNumbersTheMonthsAndRestoresTheStructures()
        Start()
        Make("101", "Puthur", "Salem", "Salem")
        Exec("Update Tbl_Pref Set FromMon = 1")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, LClass, PattaNo, VillNo, WaterRes) Values (5, '5', '1', '5/1', 3, 0.5, 1, '', 0, 'fl;olk; 0.050, bfhl;lif 0.100')")
        Exec("Insert Into OnlineData (E_SFNo, E_SF_No, E_LandType) Values ('5', '5/1', 'g[d;ir'), ('6', '6', 'g[d;ir')")
        Open("101")
        ' Imported lines whose IDX starts at 1 are numbered by it.
        Assert.That(Value("Select Min(E_SeqNo) & ',' & Max(E_SeqNo) from OnlineData"), [Is].EqualTo("1,2"))
        Dim sYr = CStr(Val(Fasli) + 590)
        Assert.That(Value("Select MIdx & ',' & Yr from Tbl_Mon Where Monthh = 1"), [Is].EqualTo("1," & sYr))
        Assert.That(Value("Select MIdx & ',' & Yr from Tbl_Mon Where Monthh = 12"), [Is].EqualTo("12," & sYr))
        Dim dt = cDB.FillData("Select St_ID & ',' & OrdNo & ',' & St_Ext from Tbl_Struct_Det Where SF_N = '5/1' Order by OrdNo", CN)
        Assert.That(dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))), [Is].EqualTo({"2,6,0.05", "7,7,0.1"}))
    End Sub

    ''' <summary>
    ''' A village whose Tamil name takes a suffix (PrefT in its own section of Config.ini), saved again
    ''' when a second village is added: its name keeps the one suffix, in Config.ini and in its database.
    ''' </summary>
    <Test>
    Public Sub SavingTheVillagesAgainKeepsOneSuffixOnTheTamilName()
        Start()
        cIni.IniSave(sINI, "101", "PrefT", "-2")
        Make("101", "Puthur", "Salem", "Salem")
        Make("102", "Kovilur", "Salem", "Salem")
        Assert.That(cIni.IniRead(sINI, "Village", "Vill1", ""), [Is].EqualTo("101|Puthur|Salem|Salem|Puthur-2|Salem|Salem|0|1"))
        Open("101")
        Assert.That(Value("Select Village from Tbl_Vill Where VillCode = '101'"), [Is].EqualTo("Puthur-2"))
    End Sub

End Class
