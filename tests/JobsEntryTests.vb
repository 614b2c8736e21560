Imports System.Reflection
Imports NUnit.Framework
Imports Telerik.WinControls.UI
Imports CalroNia.Modern

' The entry jobs (Adangal entry, certificates, bills, Adangal abstract, Adangal export options), each
' started from the main window as a user starts it, on a village made and opened through the village set-up.
<TestFixture>
Public Class JobsEntryTests

    <OneTimeSetUp>
    Public Sub OpenVillage()
        ' As the README's start: the Windows programs the program starts (Explorer opens a written file) are
        ' the built stand-ins; the file goes to xdg-open, which finds nothing to start it with here.
        Dim sRoot = TestContext.CurrentContext.TestDirectory
        While Not IO.File.Exists(IO.Path.Combine(sRoot, "CalroNia.sln"))
            sRoot = IO.Path.GetDirectoryName(sRoot)
        End While
        Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(sRoot, "001_CalroNiaModern", "src", "bin", "Debug", "net48", "System32") & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("BROWSER", "true")
        ' As the README's start: the user's settings folder (the export templates are unpacked there).
        Environment.SetEnvironmentVariable("APPDATA", IO.Path.Combine(IO.Path.GetTempPath(), "JobsEntryTests_" & Guid.NewGuid().ToString("N")))
        Start()
        Make("101", "Puthur", "Omalur")
        Open("101")
    End Sub

    Private ReadOnly Property Main As FrmMain
        Get
            Return Global.CalroNia.Modern.My.MyProject.Forms.FrmMain
        End Get
    End Property

    ''' <summary>
    ''' The Adangal abstract (the main window's Adangal > Abstract) of a village with a Punchai, a Nanchai
    ''' and a poromboke field: computed per land type and poromboke group with totals; a first-season
    ''' extent corrected in the editable copy recomputes its balance and the totals; saved to
    ''' Tbl_Abstract and Tbl_Pref; exported to Exported\VillCode\Fasli-AdangalAbs.xlsx.
    ''' </summary>
    <Test>
    Public Sub AdangalAbstractIsComputedSavedAndExported()
        For Each sTbl In {"Tbl_Adangal", "Tbl_Adangal_CropNew", "Tbl_Abstract"}
            Exec("Delete from " & sTbl)
        Next
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, LClass, Ext, Theervai, PattaNo, VillNo, OrdNo) Values " &
             "(70, '70', '', '70', 1, 0, 2, 4, '140', 0, 1), (71, '71', '', '71', 2, 0, 1.2, 5.5, '140', 0, 1), (72, '72', '', '72', 3, 1, 3, 0, '', 0, 1)")
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, SrcIdx, CropIdx, CropExt, CultMon, OrdNo, RowNo, SF_Code) Values " &
             "('70', 1, 8, 1, 20, 0.5, 12, 1, 1, '70/1'), ('71', 1, 8, 1, 20, 0.8, 12, 1, 1, '71/1'), ('71', 2, 1, 1, 21, 0.3, 4, 2, 1, '71/1')")
        Main.mnuAbs.PerformClick()
        Dim f = Application.OpenForms.OfType(Of FrmABS)().Single()
        Dim rows = Function(grd As RadGridView) grd.Rows.Select(Function(r) String.Join(",", Enumerable.Range(0, 6).Select(Function(c) If(c = 0, CStr(r.Cells(c).Value), Val(r.Cells(c).Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture))))).ToList()
        Dim lActual = {"g[d;ir,2,4,0.5,0,1.5", "ed;ir,1.2,5.5,0.8,0.3,0.4", "Mf,3.2,9.5,1.3,0.3,1.9",
                       "jP.V.jupR,3,0,0,0,3", "fy;yhA;Fj;J,0,0,0,0,0", "g[.mdhjPdk;,0,0,0,0,0", "e.mdhjPdk;,0,0,0,0,0", "g[wk;Bghf;F,0,0,0,0,0",
                       "Mf,3,0,0,0,3", "Mf bkhj;jk;,6.2,9.5,1.3,0.3,4.9"}
        Assert.That(rows(f.grdActual), [Is].EqualTo(lActual))
        Assert.That(rows(f.grdModify), [Is].EqualTo(lActual))

        ' The Nanchai's first season corrected to 1.0: balance 0.2, totals follow.
        f.grdModify.Rows(1).Cells("colBogam1").Value = 1.0
        GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.grdModify, {New DataGridViewCellEventArgs(3, 1)})
        Assert.That(rows(f.grdModify)(1), [Is].EqualTo("ed;ir,1.2,5.5,1,0.3,0.2"))
        Assert.That(rows(f.grdModify)(9), [Is].EqualTo("Mf bkhj;jk;,6.2,9.5,1.5,0.3,4.7"))
        Find(Of DevComponents.Editors.IntegerInput)(f, "txtLR").Value = 89
        Find(Of DevComponents.Editors.IntegerInput)(f, "txt2C").Value = 10
        Assert.That(Drive(Sub() Find(Of Button)(f, "cmdSave").PerformClick(), DialogResult.OK), [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ..."}))
        Assert.That(Value("Select Count(*) from Tbl_Abstract"), [Is].EqualTo("10"))
        Assert.That(Value("Select ClassDesc & ',' & ClassExt & ',' & Bogam1 & ',' & Tharisu from Tbl_Abstract Where OrdNo = 2"), [Is].EqualTo("ed;ir,1.2,1.0,0.2"))
        Assert.That({Val(Value("Select LR_Amt from Tbl_Pref")), Val(Value("Select TwoC from Tbl_Pref"))}, [Is].EqualTo({89, 10}))

        Assert.That(Drive(Sub() f.btnExport.PerformClick(), DialogResult.OK), [Is].EqualTo({"Adangal Abstract Exported Successfully !"}))
        f.Close()
        Using pkg As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Folder & "Exported/101/" & Fasli & "-AdangalAbs.xlsx"))
            Dim ws = pkg.Workbook.Worksheets(1)
            Assert.That(CStr(ws.Cells("A2").Value), Does.StartWith(Fasli & "-k; gryp - 101."))
            Dim cells = Function(iRow As Integer) String.Join(",", Enumerable.Range(1, 5).Select(Function(c) Convert.ToString(ws.Cells(iRow, c).Value, Globalization.CultureInfo.InvariantCulture)))
            Assert.That(cells(4), [Is].EqualTo("g[d;ir,2,4,0.5,0"))
            Assert.That(cells(5), [Is].EqualTo("ed;ir,1.2,5.5,1,0.3"))
            Assert.That(cells(7), [Is].EqualTo("jP.V.jupR,3,0,0,0"))
            ' The total rows, which the code leaves to the template, sum the rows they close.
            Dim sums = Function(iRow As Integer) String.Join(",", Enumerable.Range(2, 4).Select(Function(c) Convert.ToDouble(ws.Cells(iRow, c).Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture)))
            Assert.That({sums(6), sums(12), sums(13)}, [Is].EqualTo({"3.2,9.5,1.5,0.3", "3,0,0,0", "6.2,9.5,1.5,0.3"}))
        End Using
    End Sub

    ''' <summary>
    ''' The Adangal export options (Accounts > Adangal > Export, as the main window's Export): a Nanchai
    ''' field without its source makes the Nanchai choice ask first (No takes it off); the page-number
    ''' position goes to Config.ini and the chosen books to frmWait, which opens for the new export.
    ''' </summary>
    <Test>
    Public Sub AdangalExportOptionsAreSavedAndHandedToTheExport()
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, SrcID, VillNo, OrdNo) Values (80, '80', '', '80', 2, 1, 3, '150', 0, 0, 1)")
        Dim oWait As frmWait = Nothing
        Dim lTexts = Drive(Sub() Main.ExportToolStripMenuItem.PerformClick(), DialogResult.No,
                           Sub(frm)
                               Dim f = CType(frm, FrmAdangalExport)
                               f.txtX.Value = 500
                               f.txtY.Value = 780
                               f.chkPunchai.Checked = True
                               f.chkPorom.Checked = True
                               f.chkNanchai.Checked = True
                               f.cmdOK.PerformClick()
                               Assert.That(f.Visible And Not f.chkNanchai.Checked, [Is].True)
                               f.cmdOK.PerformClick()
                           End Sub,
                           Sub(frm)
                               oWait = CType(frm, frmWait)
                               Assert.That({oWait.sTask, oWait.blnPu, oWait.blnMana, oWait.blnNa, oWait.blnPo, oWait.blnMob}, [Is].EqualTo({"newexport", True, True, False, True, False}))
                               oWait.cmdExit.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"Source has not been set for some Nanchai Survey Nos !" & vbCrLf & "Do you wish to Continue ?"}))
        Assert.That(oWait, [Is].Not.Null)
        Assert.That({cIni.IniRead(sINI, "Print", "X", ""), cIni.IniRead(sINI, "Print", "Y", "")}, [Is].EqualTo({"500", "780"}))
    End Sub

    ''' <summary>
    ''' A new Nanchai survey number entered in the Adangal entry (F5 on the main window): saved with its
    ''' patta, source, crops and well; opened again for edit from the crop list (frm1A's double-click);
    ''' deleted there.
    ''' </summary>
    <Test>
    Public Sub AdangalEntryIsSavedReadBackAndDeleted()
        Dim lTexts = Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               Assert.That(f.Tag, [Is].EqualTo("N"))
                               EnterNanchai(f, "45", "2B", "120")
                               f.cmdExit.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select LType & ',' & Ext & ',' & Theervai & ',' & PattaNo & ',' & SrcID from Tbl_Adangal Where SF_No = '45/2B'"), [Is].EqualTo("2,1.2,5.5,120,1"))
        Assert.That(Value("Select OwnerName from Tbl_Patta Where PattaNo = '120'"), [Is].EqualTo("Kj;J"))
        ' The harvest month is worked out from the crop's months (cholam: 4 after August).
        Assert.That(Value("Select Bogam & ',' & CropMonth & ',' & SrcIdx & ',' & CropIdx & ',' & CropExt & ',' & CultMon from Tbl_Adangal_CropNew Where SF_No = '45/2B'"), [Is].EqualTo("1,8,1,20,0.8,12"))
        Assert.That(Value("Select St_ID & ',' & St_Ext from Tbl_Struct_Det Where SF_N = '45/2B'"), [Is].EqualTo("1,0.02"))

        ' Read back for edit: the crop list (frm1A, "1 & 1A") opens the entry with a double-click.
        Main.btn1A.PerformClick()
        Dim oList = Application.OpenForms.OfType(Of frm1A)().Single()
        Dim grd As DataGridView = oList.grdCrop
        Dim iRow = oList.grdCrop.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("SF_No").Value) = "45/2B").Index
        grd.CurrentCell = grd.Rows(iRow).Cells(1)
        lTexts = Drive(Sub() DoubleClick(grd, iRow), DialogResult.Yes,
                       Sub(frm)
                           Dim f = CType(frm, frmAdangalEdit)
                           Assert.That(f.Tag, [Is].EqualTo("E"))
                           Assert.That({f.txtSFNo.Text, f.txtSubDiv.Text, f.txtPatta.Text, f.txtName.Text, CStr(f.cboLType.SelectedValue), CStr(f.cboSource.SelectedValue)},
                                       [Is].EqualTo({"45", "2B", "120", "Kj;J", "2", "1"}))
                           Assert.That({f.txtExt.Value, f.txtValue.Value}, [Is].EqualTo({1.2, 5.5}))
                           Assert.That(f.grdCrops.Rows.Count, [Is].EqualTo(1))
                           Assert.That({Val(f.grdCrops.Rows(0).Cells("colCrops").Value), Val(f.grdCrops.Rows(0).Cells("colAres").Value)}, [Is].EqualTo({20, 0.8}))
                           Assert.That({Val(f.grdStruct.Rows(0).Cells(0).Value), Val(f.grdStruct.Rows(0).Cells(1).Value)}, [Is].EqualTo({1, 0.02}))
                           f.btnDel.PerformClick()
                       End Sub)
        oList.Close()
        Assert.That(lTexts, [Is].EqualTo({"Are you sure to Delete ?", "cA;fs; jfty; ePf;fg;gl;lJ ..."}))
        For Each sTbl In {"Tbl_Adangal Where SF_No", "Tbl_Adangal_CropNew Where SF_No", "Tbl_Struct_Det Where SF_N"}
            Assert.That(Value("Select Count(*) from " & sTbl & " = '45/2B'"), [Is].EqualTo("0"), sTbl)
        Next
    End Sub

    <Test>
    Public Sub AdangalEntryRefusesAnEmptySurveyNumber()
        Dim sCount = Value("Select Count(*) from Tbl_Adangal")
        Dim lTexts = Drive(Sub() Main.mnuNewAdangal.PerformClick(), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               f.cboLType.SelectedValue = 1
                               f.txtExt.Value = 1
                               f.cmdSave.PerformClick()
                               f.Close()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"rh;Bt vz; cs;sPL bra;at[k; ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select Count(*) from Tbl_Adangal"), [Is].EqualTo(sCount))
    End Sub

    ''' <summary>
    ''' The Chitta of an entry's patta (frmChittaa, from the entry as New Entry reads it back by its survey
    ''' and sub-division numbers): a second owner, and the first owner's share of the survey number
    ''' (FrmSubDet, from the owner's ".." cell).
    ''' </summary>
    <Test>
    Public Sub ChittaSavesThePattaOwnersAndTheirSubDivisions()
        ' This Nanchai field beside a Punchai field of another patta.
        Exec("Delete from Tbl_Adangal")
        Exec("Delete from Tbl_Patta Where PattaNo = '120'")
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('120', 120, 'uhkd;')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo) Values (45, '45', '', '45', 1, 0.5, '120', 1)")
        Dim lTexts = Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               EnterNanchai(f, "46", "", "121")
                               f.txtSFNo.Text = "46"
                               LostFocus(f.txtSubDiv)
                               f.btnChitta.PerformClick()
                               f.cmdExit.PerformClick()
                           End Sub,
                           Sub(frm)
                               Dim f = CType(frm, frmChittaa)
                               Assert.That(f.txtPatta.Text, [Is].EqualTo("121"))
                               Assert.That(f.grdName.Rows(0).Cells("colOwner").Value, [Is].EqualTo("Kj;J"))
                               Assert.That(f.grdChitta.Rows.Select(Function(r) r.Cells(0).Value & "," & r.Cells(1).Value & "," & r.Cells(2).Value), [Is].EqualTo({"46,,1.2"}))
                               Dim row = f.grdName.Rows.AddNew()
                               row.Cells("colSlNo").Value = 2
                               row.Cells("colOwner").Value = "uhkd;"
                               row.Cells("colRel").Value = 4
                               ' Clicked as the mouse clicks: the ".." cell, then a name.
                               ClickCell(f.grdName, 0, "colEdit")
                               Assert.That({f.grdName.Rows(0).Cells("coll1").Value, f.grdName.Rows(0).Cells("coll2").Value}, [Is].EqualTo({"46", 0.75}))
                               ClickCell(f.grdName, 1, "colOwner")
                               Assert.That(f.grdName.CurrentRow.Index, [Is].EqualTo(1))
                               f.cmdSave.PerformClick()
                           End Sub,
                           Sub(frm)
                               Dim f = CType(frm, FrmSubDet)
                               Assert.That(f.txtName.Text, [Is].EqualTo("Kj;J"))
                               f.grdCrops.Rows(0).Cells(0).Value = "46"
                               f.grdCrops.Rows(0).Cells(1).Value = 0.75
                               f.cmdOK.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select Count(*) from Tbl_PattaNames Where PattaNo = '121'"), [Is].EqualTo("2"))
        Assert.That(Value("Select RelCode from Tbl_PattaNames Where PattaNo = '121' and OwnerName = 'uhkd;'"), [Is].EqualTo("4"))
        Assert.That(Value("Select S_SF_No & ',' & S_Ext from Tbl_SubDet Where S_PattaNo = '121' and S_MemNo = 1"), [Is].EqualTo("46,0.75"))
        Assert.That(Value("Select PattaType from Tbl_Patta Where PattaNo = '121'"), [Is].EqualTo("2"))
    End Sub

    ''' <summary>
    ''' A poromboke survey number with its class and an encroacher, whose crop and house are entered in
    ''' the encroacher details (frmEncDet, from his ".." cell) and written back into the entry's grid.
    ''' </summary>
    <Test>
    Public Sub EncroacherDetailsGoBackIntoTheEntryAndAreSaved()
        Dim lTexts = Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               f.cboLType.SelectedValue = 3
                               f.cboClass.SelectedValue = 1
                               f.txtSFNo.Text = "60"
                               f.txtExt.Value = 2.5
                               Dim row = f.grdMem.Rows.AddNew()
                               row.Cells(0).Value = "Bryt;"
                               Dim grd As DataGridView = f.grdMem
                               grd.CurrentCell = grd.Rows(0).Cells(2)
                               GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New DataGridViewCellEventArgs(2, 0)})
                               Assert.That(Enumerable.Range(3, 6).Select(Function(i) Val(row.Cells(i).Value)), [Is].EqualTo({1, 9, 1, 40, 0.1, 0}))
                               Assert.That({Val(row.Cells(72).Value), Val(row.Cells(73).Value)}, [Is].EqualTo({1, 0.05}))
                               f.cmdSave.PerformClick()
                               f.cmdExit.PerformClick()
                           End Sub,
                           Sub(frm)
                               Dim f = CType(frm, frmEncDet)
                               Dim crop = f.grdCrops.Rows(0)
                               crop.Cells("colBog").Value = 1
                               crop.Cells("colMon").Value = 9
                               crop.Cells("colSrc").Value = 1
                               crop.Cells("colCrops").Value = 40
                               crop.Cells("colAres").Value = 0.1
                               f.grdEnc.Rows(0).Cells("colStruct").Value = 1
                               f.grdEnc.Rows(0).Cells("colAres").Value = 0.05
                               f.cmdOK.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select LType & ',' & LClass & ',' & Ext from Tbl_Adangal Where SF_No = '60'"), [Is].EqualTo("3,1,2.5"))
        Assert.That(Value("Select SlNo & ',' & EncName from Tbl_Enc_Det Where SF_N = '60'"), [Is].EqualTo("1,Bryt;"))
        Assert.That(Value("Select RowNo & ',' & CropIdx & ',' & CropExt from Tbl_Adangal_CropNew Where SF_No = '60'"), [Is].EqualTo("1,40,0.1"))
        Assert.That(Value("Select SlNo & ',' & St_ID & ',' & St_Ext from Tbl_Struct_Det Where SF_N = '60'"), [Is].EqualTo("1,1,0.05"))
    End Sub

    ''' <summary>
    ''' A residence certificate (the main window's Certs): saved with a new number, found again with a
    ''' double-click in its list, printed as a PDF under Certs\, deleted.
    ''' </summary>
    <Test>
    Public Sub CertificateIsSavedFoundPrintedAndDeleted()
        Main.btnCerts.PerformClick()
        Dim f = Application.OpenForms.OfType(Of FrmCert)().Single()
        Assert.That(f.MdiParent, [Is].SameAs(Main))
        f.cboPur.SelectedIndex = 0
        f.txtName.Text = "Mz;lhs;"
        f.txtAdd.Text = "Bfhtpy; bjU"
        f.txtPlace.Text = "g[J}u;"
        f.cboLiving.SelectedIndex = 1
        Dim lTexts = Drive(Sub() f.cmdSave.PerformClick(), DialogResult.OK)
        Dim sCertNo = "C0001/" & Strings.Right(CStr(Now.Year), 2)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ..."}))
        Assert.That(f.txtCertNo.Text, [Is].EqualTo(sCertNo))
        Assert.That(Value("Select Petitioner & ',' & Street & ',' & Place & ',' & Purpose & ',' & LivingType & ',' & HVill from Tbl_NewCert Where CertNo = '" & sCertNo & "'"),
                    [Is].EqualTo("Mz;lhs;,Bfhtpy; bjU,g[J}u;,0,1,1"))

        ' Found again: a new form, then a double-click on the certificate in the list.
        f.cmdNew.PerformClick()
        Assert.That(f.txtName.Text, [Is].Empty)
        Dim grd As DataGridView = f.grdDet
        Dim iRow = f.grdDet.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("CertNo").Value) = sCertNo).Index
        grd.CurrentCell = grd.Rows(iRow).Cells(1)
        DoubleClick(grd, iRow)
        Assert.That({f.txtCertNo.Text, f.txtName.Text, f.txtAdd.Text, f.txtPlace.Text, CStr(f.cboLiving.SelectedIndex)},
                    [Is].EqualTo({sCertNo, "Mz;lhs;", "Bfhtpy; bjU", "g[J}u;", "1"}))

        Dim sPdf = IO.Path.Combine(Folder & "Certs", sCertNo.Replace("/", "-") & ".pdf")
        Assert.That(Drive(Sub() f.cmdPrint.PerformClick(), DialogResult.OK), [Is].Empty)
        Assert.That(IO.File.Exists(sPdf), [Is].True, sPdf)
        Assert.That(Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(sPdf)), Does.StartWith("%PDF-"))

        lTexts = Drive(Sub() f.cmdDel.PerformClick(), DialogResult.Yes)
        Assert.That(lTexts, [Is].EqualTo({"Are you sure to Delete ?" & vbCrLf & "Cert No : " & sCertNo, "cA;fs; jfty; ePf;fg;gl;lJ ..."}))
        Assert.That(Value("Select Count(*) from Tbl_NewCert"), [Is].EqualTo("0"))
        Assert.That(f.grdDet.Rows.Count, [Is].EqualTo(0))
        f.Close()
    End Sub

    ''' <summary>
    ''' Bills (the main window's Bills): a Nanchai patta, entered in the Adangal and listed in 10 Part 2
    ''' once the village is opened again, is billed with a double-click; the receipt for the first Irusal
    ''' date is saved and listed. Its 10 Part 2 button starts the export in frmWait, as frm10Part2's does.
    ''' </summary>
    <Test>
    Public Sub BillIsSavedAndListedAndTenPartTwoIsExported()
        Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
              Sub(frm)
                  EnterNanchai(CType(frm, frmAdangalEdit), "50", "", "130")
                  frm.Close()
              End Sub)
        Open("101")
        Main.btnBills.PerformClick()
        Dim f = Application.OpenForms.OfType(Of frmBills)().Single()
        Dim grd As DataGridView = f.grdChitta
        Dim iRow = f.grdChitta.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("PattaNo").Value) = "130").Index
        grd.CurrentCell = grd.Rows(iRow).Cells(1)
        grd.Rows(iRow).Selected = True
        DoubleClick(grd, iRow)
        ' Nanchai is valued at 12 a unit: 1.2 gives 14.4, rounded up to 15.
        Assert.That({f.grdBill.Rows(0).Cells(0).Value, Val(f.grdBill.Rows(0).Cells(1).Value), Val(f.grdBill.Rows(0).Cells(2).Value)}, [Is].EqualTo({"130", 15, 15}))
        Assert.That(Find(Of Control)(f, "txtRecpName").Text, [Is].EqualTo("Kj;J"))
        Find(Of Control)(f, "txtRecpNo").Text = "101"
        Find(Of ComboBox)(f, "cboDate").SelectedIndex = 0
        Assert.That(Drive(Sub() Find(Of Button)(f, "cmdSave").PerformClick(), DialogResult.OK), [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ..."}))
        Assert.That(Value("Select Patta_BMem_No & ',' & Ben_Name & ',' & T_No from Tbl_Thandal_Det Where Recp_No = '101'"), [Is].EqualTo("130,Kj;J,1"))
        Assert.That(CDate(cDB.GetValueAt(CN, "Select T_Date from Tbl_Thandal_Det Where Recp_No = '101'")), [Is].EqualTo(#7/31/2026#))
        Assert.That(Val(Value("Select Bill_Amt + Recp_Amt from Tbl_Thandal_Det Where Recp_No = '101'")), [Is].EqualTo(30))
        Assert.That(Value("Select Last_BillNo from Tbl_Pref"), [Is].EqualTo("101"))
        Assert.That(f.grdBills.Rows.Select(Function(r) r.Cells("Recp_No").Value & "," & r.Cells("Patta_BMem_No").Value), [Is].EqualTo({"101,130"}))
        ' The next receipt number is proposed.
        Assert.That(Find(Of Control)(f, "txtRecpNo").Text, [Is].EqualTo("102"))

        Dim sTask As String = Nothing
        Drive(Sub() f.btn10Part2.PerformClick(), DialogResult.OK,
              Sub(frm)
                  sTask = CType(frm, frmWait).sTask
                  CType(frm, frmWait).cmdStart.PerformClick()
              End Sub)
        f.Close()
        Assert.That(sTask, [Is].EqualTo("10part2exp"))
        Assert.That(IO.File.Exists(Folder & "Exported/Omalur/101/" & Fasli & "-10Part2.xlsx"), [Is].True)
    End Sub

    ''' <summary>
    ''' Fills a new Nanchai entry as a user types it (patta owner, source from the master list, a cholam
    ''' crop of 0.8 in August, a well of 0.02) and saves it.
    ''' </summary>
    Private Sub EnterNanchai(ByVal f As frmAdangalEdit, ByVal sSFNo As String, ByVal sSubDiv As String, ByVal sPatta As String)
        If Value("Select Count(*) from Tbl_Source Where Source_ID = 1") = "0" Then
            Exec("Insert Into Tbl_Source (Source_ID, SourceName, Src_ID, SrcOrd) Values (1, 'VupA;Fsk;', '1', 1)")
            f.InitData()
        End If
        f.cboLType.SelectedValue = 2
        f.txtSFNo.Text = sSFNo
        f.txtSubDiv.Text = sSubDiv
        f.txtPatta.Text = sPatta
        f.txtName.Text = "Kj;J"
        f.txtExt.Value = 1.2
        f.txtValue.Value = 5.5
        f.cboSource.SelectedValue = 1
        Dim row = f.grdCrops.Rows.AddNew()
        row.Cells("colBog").Value = 1
        row.Cells("colMon").Value = 8
        row.Cells("colSrc").Value = 1
        ' The crop is picked from the cell's list, as a user picks it.
        Dim grd As DataGridView = f.grdCrops
        grd.CurrentCell = grd.Rows(row.Index).Cells(3)
        grd.BeginEdit(True)
        CType(grd.EditingControl, ComboBox).SelectedValue = 20
        grd.CurrentCell = grd.Rows(row.Index).Cells(4)
        row.Cells("colAres").Value = 0.8
        f.grdStruct.Rows(0).Cells(0).Value = 1
        f.grdStruct.Rows(0).Cells(1).Value = 0.02
        f.cmdSave.PerformClick()
    End Sub

    Private Sub LostFocus(ByVal ctl As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Sub DoubleClick(ByVal grd As DataGridView, ByVal iRow As Integer)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New DataGridViewCellEventArgs(1, iRow)})
    End Sub

    ''' <summary>A left button pressed and let go in the middle of a grid cell.</summary>
    Private Sub ClickCell(ByVal grd As DataGridView, ByVal iRow As Integer, ByVal sColumn As String)
        Dim r = grd.GetCellDisplayRectangle(grd.Columns(sColumn).Index, iRow, False)
        For Each sEvent In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(sEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, {New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
        Next
    End Sub

    Private Sub KeyDown(ByVal frm As Form, ByVal keyData As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {New KeyEventArgs(keyData)})
    End Sub

    ''' <summary>
    ''' Runs a step; each other dialog that opens is handed to the next of onDialogs (from a posted call, so
    ''' the dialogs and messages it opens are served too), each Tamil message box (FrmMsgbox) is answered
    ''' Yes and each message box with reply. Returns the texts of both kinds of message.
    ''' </summary>
    Private Function Drive(ByVal stepToRun As Action, ByVal reply As DialogResult, ByVal ParamArray onDialogs() As Action(Of Form)) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim waiting As New HashSet(Of Form)
        Dim iHanded As Integer = 0
        Dim oFailure As Exception = Nothing
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Not frm.Visible OrElse Not frm.Modal OrElse seen.Contains(frm) Then Continue For
                                     ' A dialog is handed over a tick after it shows, once its Load has run.
                                     If waiting.Add(frm) Then Continue For
                                     seen.Add(frm)
                                     Dim dlg As Form = frm
                                     If TypeOf frm Is FrmMsgbox Then
                                         texts.Add(Find(Of Control)(dlg, "Msg").Text)
                                         dlg.BeginInvoke(Sub() Find(Of Button)(dlg, "cmdYes").PerformClick())
                                     ElseIf frm.GetType().Name = "MessageBoxForm" Then
                                         texts.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)))
                                         frm.DialogResult = reply
                                     ElseIf iHanded < onDialogs.Length Then
                                         Dim onDialog = onDialogs(iHanded)
                                         iHanded += 1
                                         dlg.BeginInvoke(Sub()
                                                             Try
                                                                 onDialog(dlg)
                                                             Catch ex As Exception
                                                                 If oFailure Is Nothing Then oFailure = ex
                                                                 dlg.Close()
                                                             End Try
                                                         End Sub)
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            stepToRun()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        If oFailure IsNot Nothing Then Throw New Exception("in a dialog", oFailure)
        Assert.That(iHanded, [Is].EqualTo(onDialogs.Length), "dialogs opened")
        Return texts
    End Function

    ''' <summary>
    ''' The Adangal abstract of a village without Punchai land, whose poromboke has a second-season crop
    ''' only, and whose saved Punchai and Nanchai give the same land revenue (2.4 x 5 = 1 x 12): the rows
    ''' keep their places, the poromboke's balance is its extent less the first season, both amounts count.
    ''' </summary>
    <Test>
    Public Sub AdangalAbstractOfAVillageWithoutPunchai()
        For Each sTbl In {"Tbl_Adangal", "Tbl_Adangal_CropNew", "Tbl_Abstract"}
            Exec("Delete from " & sTbl)
        Next
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, LClass, Ext, Theervai, PattaNo, VillNo, OrdNo) Values " &
             "(71, '71', '', '71', 2, 0, 1.2, 5.5, '140', 0, 1), (72, '72', '', '72', 3, 1, 3, 0, '', 0, 1)")
        Exec("Insert Into Tbl_Adangal_CropNew (SF_No, Bogam, CropMonth, SrcIdx, CropIdx, CropExt, CultMon, OrdNo, RowNo, SF_Code) Values ('72', 2, 1, 1, 21, 0.5, 4, 1, 1, '72/1')")
        Exec("Insert Into Tbl_Abstract (OrdNo, ClassDesc, ClassExt) Values (1, 'g[d;ir', 2.4), (2, 'ed;ir', 1)")
        Exec("Update Tbl_Pref Set LR_Amt = 0")
        Main.mnuAbs.PerformClick()
        Dim f = Application.OpenForms.OfType(Of FrmABS)().Single()
        Dim lRows = f.grdActual.Rows.Select(Function(r) String.Join(",", Enumerable.Range(0, 6).Select(Function(c) If(c = 0, CStr(r.Cells(c).Value), Val(r.Cells(c).Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture))))).ToList()
        Dim iLR = Find(Of DevComponents.Editors.IntegerInput)(f, "txtLR").Value
        f.Close()
        Assert.That(lRows.Take(4), [Is].EqualTo({",0,0,0,0,0", "ed;ir,1.2,5.5,0,0,1.2", "Mf,1.2,5.5,0,0,1.2", "jP.V.jupR,3,0,0,0.5,3"}))
        ' 12 + 12, rounded, plus one.
        Assert.That(iLR, [Is].EqualTo(25))
    End Sub

    ''' <summary>
    ''' An owner's survey numbers (FrmSubDet, from the Chitta's ".." cell) of which the first is cleared:
    ''' the one below it is saved.
    ''' </summary>
    <Test>
    Public Sub ChittaKeepsTheSubDivisionBelowAClearedOne()
        For Each sTbl In {"Tbl_Patta Where PattaNo", "Tbl_PattaNames Where PattaNo", "Tbl_SubDet Where S_PattaNo", "Tbl_Adangal Where PattaNo"}
            Exec("Delete from " & sTbl & " = '137'")
        Next
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('137', 137, 'Kj;J')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo) Values (47, '47', '', '47', 1, 0.5, '137', 1), (48, '48', '', '48', 2, 0.25, '137', 1)")
        Exec("Insert Into Tbl_SubDet (S_MemNo, S_PattaNo, S_Patta_No, S_SF_No, S_Ext, S_G_No) Values (1, '137', 137, '47', 0.5, 47), (1, '137', 137, '48', 0.25, 48)")
        Dim fChitta = Global.CalroNia.Modern.My.MyProject.Forms.frmChittaa
        fChitta.txtPatta.Text = "137"
        Dim lTexts = Drive(Sub()
                               fChitta.GetDet()
                               fChitta.ShowDialog()
                           End Sub, DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmChittaa)
                               ClickCell(f.grdName, 0, "colEdit")
                               f.cmdSave.PerformClick()
                           End Sub,
                           Sub(frm)
                               Dim f = CType(frm, FrmSubDet)
                               Assert.That({f.grdCrops.Rows(0).Cells(0).Value, f.grdCrops.Rows(1).Cells(0).Value}, [Is].EqualTo({"47", "48"}))
                               f.grdCrops.Rows(0).Cells(0).Value = ""
                               f.cmdOK.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ..."}))
        Assert.That(Value("Select S_SF_No & ',' & S_Ext from Tbl_SubDet Where S_PattaNo = '137'"), [Is].EqualTo("48,0.25"))
    End Sub

    ''' <summary>
    ''' A Punchai field read back in the Adangal entry (its survey number typed in New Entry): the blank
    ''' lines after it, changed there, are saved.
    ''' </summary>
    <Test>
    Public Sub AdangalEntrySavesTheChangedLinesAfterAField()
        Exec("Delete from Tbl_Patta Where PattaNo = '122'")
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('122', 122, 'uhkd;')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, Theervai, PattaNo, VillNo, OrdNo, LinesAfter) Values (47, '47', '', '47', 1, 0.5, 2, '122', 0, 1, 1)")
        Dim lTexts = Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               f.txtSFNo.Text = "47"
                               LostFocus(f.txtSubDiv)
                               Assert.That(f.txtNos.Value, [Is].EqualTo(1))
                               f.txtNos.Value = 3
                               f.cmdSave.PerformClick()
                               f.cmdExit.PerformClick()
                           End Sub)
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select LinesAfter from Tbl_Adangal Where SF_No = '47'"), [Is].EqualTo("3"))
    End Sub

    ''' <summary>
    ''' Bills: the row of a patta lists the receipts paid for it; deleting one leaves the receipt of the
    ''' same number that another village of the database holds.
    ''' </summary>
    <Test>
    Public Sub BillsListAPattasReceiptsAndDeleteOnlyThisVillagesReceipt()
        Exec("Delete from Tbl_10Part2 Where PattaNo = '160'")
        Exec("Insert Into Tbl_10Part2 (Patta_No, PattaNo, OwnerName, TotalValue, Roundedd) Values (160, '160', 'Kj;J', 15, 15)")
        Exec("Insert Into Tbl_Thandal_Det (BookNo, VillNo, T_No, Patta_BMem_No, Ben_Name, Recp_No, Recp_Date, Bill_Amt, Recp_Amt, OrdNo, T_Date) Values " &
             "(1, 0, 1, '160', 'Kj;J', '301', '2026-07-31 00:00:00', 15, 15, 1, '2026-07-31 00:00:00'), " &
             "(1, 2, 1, '7', 'uhkd;', '301', '2026-07-31 00:00:00', 12, 12, 1, '2026-07-31 00:00:00')")
        Main.btnBills.PerformClick()
        Dim f = Application.OpenForms.OfType(Of frmBills)().Single()
        Dim grd As DataGridView = f.grdChitta
        Dim iRow = f.grdChitta.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("PattaNo").Value) = "160").Index
        grd.CurrentCell = grd.Rows(iRow).Cells(1)
        Assert.That(f.grdDet.Rows.Select(Function(r) CStr(r.Cells("Recp_No").Value)), [Is].EqualTo({"301"}))

        Dim lTexts = Drive(Sub() f.btnDel.PerformClick(), DialogResult.Yes)
        f.Close()
        Assert.That(lTexts, [Is].EqualTo({"Are you sure to Delete ?" & vbCrLf & "Bill No - 301", "Bill No - '301' Deleted Successfully !"}))
        Assert.That(Value("Select VillNo & ',' & Patta_BMem_No from Tbl_Thandal_Det Where Recp_No = '301'"), [Is].EqualTo("2,7"))
        Assert.That(Value("Select Count(*) from Tbl_Thandal_Det Where Recp_No = '301'"), [Is].EqualTo("1"))
    End Sub

    ''' <summary>
    ''' The Chitta of a patta with two owners, the first holding twelve sub-divisions, saved again from the
    ''' Adangal entry's Chitta button: every sub-division stays, and the patta takes the first owner's name.
    ''' </summary>
    <Test>
    Public Sub ChittaKeepsEverySubDivisionAndNamesThePattaAfterTheFirstOwner()
        Exec("Delete from Tbl_Patta Where PattaNo = '170'")
        Exec("Insert Into Tbl_Patta (PattaNo, Patta_No, OwnerName) Values ('170', 170, 'Kj;J')")
        Exec("Insert Into Tbl_Adangal (G_No, SFNo, SubDiv, SF_No, LType, Ext, PattaNo, VillNo) Values (201, '201', '', '201', 1, 1.2, '170', 0), (202, '202', '', '202', 2, 0.8, '170', 0)")
        Exec("Insert Into Tbl_PattaNames (PattaNo, Patta_No, SlNo, RelationName, OwnerName, RelCode, GenCode, CasteCode, VillCode) Values " &
             "('170', 170, 1, '', 'Kj;J', 4, 1, 0, 101), ('170', 170, 2, '', 'uhkd;', 4, 1, 0, 101)")
        For i As Integer = 201 To 212
            Exec("Insert Into Tbl_SubDet (S_MemNo, S_PattaNo, S_Patta_No, S_SF_No, S_Ext, S_G_No) Values (1, '170', 170, '" & i & "', 0.1, " & i & ")")
        Next
        Dim lTexts = Drive(Sub() KeyDown(Main, Keys.F5), DialogResult.OK,
                           Sub(frm)
                               Dim f = CType(frm, frmAdangalEdit)
                               f.txtPatta.Text = "170"
                               f.btnChitta.PerformClick()
                               f.Close()
                           End Sub,
                           Sub(frm) CType(frm, frmChittaa).cmdSave.PerformClick())
        Assert.That(lTexts, [Is].EqualTo({"cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", "Are you sure to Exit ?"}))
        Assert.That(Value("Select Count(*) from Tbl_SubDet Where S_PattaNo = '170' and S_MemNo = 1"), [Is].EqualTo("12"))
        Assert.That(Value("Select OwnerName from Tbl_Patta Where PattaNo = '170'"), [Is].EqualTo("Kj;J (t)"))
    End Sub

End Class
