' Lets the user create, edit, copy, delete and print certificate records held in Tbl_NewCert. On
' load, InitDet binds the lookup combos from database tables and fills the grid. The user enters a
' petitioner and, for purpose positions 2 and up, land and building details that GetLandDet looks
' up by survey number. A save deletes any row with the same certificate number and inserts a fresh
' one, and double-clicking a grid row reloads that row into the controls. Printing reads the saved
' row back from qryCertNew and lays it out as an A4 PDF in PdfFileWriter, through the Document and
' Contents fields that PrintExample creates before DrawTextBox uses them.
Option Compare Text
Imports CalroNia.Modern.modGen
Imports PdfFileWriter
Imports lanbeTra
Imports Telerik.WinControls.UI
Imports DevComponents.DotNetBar
Imports Telerik.WinControls

Public Class FrmCert
    Inherits RadForm
    ''' <summary>
    ''' Document, Page and Contents are created anew on each print in PrintExample, and DrawTextBox
    ''' draws through Contents and Document; outside a print run they hold whatever the last print
    ''' left.
    ''' </summary>
    Private Document As PdfFileWriter.PdfDocument
    Private Page As PdfFileWriter.PdfPage
    Private Contents As PdfFileWriter.PdfContents

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        pnlLeft.BackColor = softBackColor
        pnlRight.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

    End Sub

    ''' <summary>
    ''' Visibility follows the list position, not the value. Position 2 shows the land panel with
    ''' the connection combo, position 3 shows it with the amount box instead, and positions 0 and 1
    ''' hide the panel. A hidden panel makes SaveValidate skip every land check and makes SaveDet
    ''' write zeros for the land columns.
    ''' </summary>
    Private Sub cboPur_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPur.SelectedIndexChanged
        pnlEB.Visible = (cboPur.SelectedIndex >= 2)
        cboEB.Visible = (cboPur.SelectedIndex = 2)
        lblEB.Text = IIf(cboPur.SelectedIndex <= 2, "kpd; nizg;g[", "brhj;J kjpg;g[")
        txtAmt.Visible = (cboPur.SelectedIndex = 3)
    End Sub

    ''' <summary>
    ''' SetWidth runs before InitDet, so layout is settled before the combos are bound and the grid
    ''' is loaded.
    ''' </summary>
    Private Sub FrmCert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetWidth(Me, False, False, False)
        InitDet()
    End Sub

    Private Sub InitDet()
        ' Each combo is bound ordered by its index column. That order matters because the handlers
        ' and SaveDet work from SelectedIndex, not from the stored key.
        cDB.SetComboList(CN, cboHamlet, "Select * from Tbl_HVill Order by HIdx", "HName", "HIdx", False)
        cDB.SetComboList(CN, cboBuild, "Select * from Tbl_BuildType Where BIdx NOT IN (8,10,13,14,15,16) Order by BIdx", "BName", "BIdx", False)
        cDB.SetComboList(CN, cboLiving, "Select * from Tbl_LivingType Order by LIdx", "LName", "LIdx", False)
        cDB.SetComboList(CN, cboEB, "Select * from Tbl_EBConn Order by CIdx", "CName", "CIdx", False)
        cDB.SetComboList(CN, cboPur, "Select * from Tbl_Purp Order by PIdx", "PName", "PIdx", False)
        cDB.SetComboList(CN, cboOwn, "Select * from Tbl_Owned Order by oIdx", "oName", "oIdx", False)
        cDB.SetComboList(CN, cboCare, "Select * from Tbl_RelShort Order by RIdx", "RName", "RIdx", False)
        ' cboLType has two fixed entries. Position 0 makes GetLandDet search QryAdangal and
        ' position 1 makes it search QryARegN, and SaveDet stores the position itself as L_Type.
        With cboLType
            .Items.Clear()
            .Items.Add("epyk;")
            .Items.Add("ej;jk;")
            .SelectedIndex = 0
        End With

        txtDate.Value = Date.Today
        ' The grid is loaded last, after every combo is bound.
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Called after each grid load in btnRefresh_Click. If the CertDate column is not a
    ''' GridViewDateTimeColumn, the CType cast throws InvalidCastException.
    ''' </summary>
    Private Sub FormatCols()
        CType(grdDet.Columns.Item("CertDate"), GridViewDateTimeColumn).FormatString = "{0:dd/MM/yyyy}"
    End Sub

    Private Sub txtCertNo_TextChanged(sender As Object, e As EventArgs) Handles txtCertNo.TextChanged
        ' Save As, Delete and Print show only while a certificate number is present, which happens
        ' after a save or a grid double-click; a blank or all-space number hides them.
        cmdSaveAs.Visible = (Trim(txtCertNo.Text) <> "")
        cmdDel.Visible = (Trim(txtCertNo.Text) <> "")
        cmdPrint.Visible = (Trim(txtCertNo.Text) <> "")
    End Sub

    Private Sub cboCare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCare.SelectedIndexChanged
        ' Only positions 0 to 2 change the caption; any other position leaves the previous text in
        ' place.
        Select Case cboCare.SelectedIndex
            Case 0
                lblCare.Text = "je;ij bgau;"
            Case 1
                lblCare.Text = "fztu; bgau;"
            Case 2
                lblCare.Text = "jha; bgau;"
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the typed survey number and spreads the result over control Tags. PattaNo goes to
    ''' txtSFNo.Tag and txtProofNo.Tag, and LType goes to lblLand.Tag, which SaveValidate later
    ''' reads. If no row comes back, every Tag is cleared and the label shows its placeholder.
    ''' </summary>
    Private Sub GetLandDet()
        Dim SQL As String = ""
        Dim DR As DataRow = Nothing

        ' With purpose position 3 the land search is limited to LType below 3. The QryARegN branch
        ' aliases LName to LTName so the reading code below works for both queries.
        If cboLType.SelectedIndex = 0 Then
            SQL = "Select LTName, LType, SF_No, PattaNo from QryAdangal " &
                      "Where G_No > 0 and SF_No = '" & Trim(txtSFNo.Text).Replace("'", "''") & "' " &
                      IIf(cboPur.SelectedIndex = 3, " and LType < 3", "")
        Else
            SQL = "Select LName as LTName, LType, SF_No, PattaNo from QryARegN " &
                      "Where G_No > 0 and SF_No = '" & Trim(txtSFNo.Text).Replace("'", "''") & "' and LType = 9"
        End If

        DR = cDB.GetRowValueAt(SQL, CN)
        If DR IsNot Nothing Then
            txtSFNo.Tag = cGen.TrimQ(DR("PattaNo"), False, True)
            lblLand.Tag = cGen.TrimQ(DR("LType"), False, True)
            txtProofNo.Tag = cGen.TrimQ(DR("PattaNo"), False, True)
            ' Every "9." in the name is removed, not only a leading one. The patta suffix is added
            ' unless LType is 3. Example: LTName "9.X" with LType 1 and PattaNo 45 shows X
            ' followed by the patta caption and 45, while LType 3 shows just X.
            lblLand.Text = cGen.TrimQ(DR("LTName"), False, True).Replace("9.", "") & IIf(Val(lblLand.Tag) = 3, "", " gl;lh vz; : " & Trim(txtProofNo.Tag))
            ' Ownership position 1 empties the proof number, and SaveValidate then demands one
            ' because 1 is not above 2.
            If cboOwn.SelectedIndex = 1 Then
                txtProofNo.Text = ""
                txtProofNo.Tag = ""
            End If
        Else
            lblLand.Text = " (tifghL) "
            lblLand.Tag = ""
            txtProofNo.Tag = ""
            txtProofNo.Text = ""
            txtSFNo.Tag = ""
        End If
        DR = Nothing
    End Sub

    ''' <summary>
    ''' The lookup runs when the box loses focus, once per edit rather than on every keystroke.
    ''' </summary>
    Private Sub txtSFNo_LostFocus(sender As Object, e As EventArgs) Handles txtSFNo.LostFocus
        GetLandDet()
    End Sub

    Private Sub txtSFNo_TextChanged(sender As Object, e As EventArgs) Handles txtSFNo.TextChanged
    End Sub

    Private Sub cboOwn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOwn.SelectedIndexChanged
        ' Rerun because the ownership position decides whether the proof number is kept or
        ' cleared.
        GetLandDet()
    End Sub

    Private Sub btnNameKeys_Click(sender As Object, e As EventArgs) Handles btnNameKeys.Click
        ' These four buttons are also reached by pressing F6 in the matching text box, through the
        ' KeyDown handlers below.
        GetKeyValue(txtName)
    End Sub

    Private Sub btnRelKeys_Click(sender As Object, e As EventArgs) Handles btnRelKeys.Click
        GetKeyValue(txtFather)
    End Sub

    Private Sub btnAdd1Keys_Click(sender As Object, e As EventArgs) Handles btnAdd1Keys.Click
        GetKeyValue(txtAdd)
    End Sub

    Private Sub btnAdd2Keys_Click(sender As Object, e As EventArgs) Handles btnAdd2Keys.Click
        GetKeyValue(txtPlace)
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveDet()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, showing a message and focusing
    ''' the field. The name is always required, and the land checks run only while pnlEB is visible.
    ''' The method can also change the form, since LType 3 forces ownership position 2.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        If Trim(txtName.Text) = "" Then
            TamilMsg("kDjhuu; bgau; cs;sPL bra;at[k;", MessageBoxButtons.OK, "")
            txtName.Focus()
            Return False
        End If

        If pnlEB.Visible = True Then
            If Trim(txtSFNo.Text) = "" Then
                TamilMsg("ru;Bt vz; cs;sPL bra;at[k;", MessageBoxButtons.OK, "")
                txtSFNo.Focus()
                Return False
            End If

            If Val(lblLand.Tag) = 3 Then cboOwn.SelectedIndex = 2

            ' Ownership positions 0 to 2 need a proof number; position 3 needs none here.
            If cboOwn.SelectedIndex <= 2 Then
                If Trim(txtProofNo.Text) = "" Then
                    TamilMsg(cboOwn.Text & " vz; cs;sPL bra;at[k; ", MessageBoxButtons.OK, "")
                    txtProofNo.Focus()
                    Return False
                End If
            End If

            ' This branch keys on SelectedValue 3, the PIdx read from Tbl_Purp, whereas panel and
            ' amount visibility key on SelectedIndex. Land with LType 3, ownership position 3 and
            ' a zero amount are each rejected, and a rejected land entry also clears the survey
            ' number.
            If Val(cboPur.SelectedValue) = 3 Then '//brhj;J kjpg;g[
                If Val(lblLand.Tag) = 3 Then
                    TamilMsg("$hkPd; rhd;wpw;F g[wk;Bghf;F epyj;ij gad;gLj;j KoahJ", MessageBoxButtons.OK, "")
                    txtSFNo.Text = "" : txtSFNo.Tag = ""
                    txtSFNo.Focus()
                    Return False
                End If

                If Val(cboOwn.SelectedIndex) = 3 Then
                    TamilMsg("mDgtk; kl;LBk cs;s brhj;jpw;F" & vbCrLf & "nr;rhd;W bgw KoahJ", MessageBoxButtons.OK, "")
                    cboOwn.Focus()
                    Return False
                End If

                If txtAmt.Value = 0 Then
                    TamilMsg("brhj;J kjpg;gpid cs;sPL bra;at[k;", MessageBoxButtons.OK, "")
                    txtAmt.Focus()
                    Return False
                End If

            End If

        End If


        Return True
    End Function

    ''' <summary>
    ''' Validates first, generates a number if none is set, then deletes and inserts by CertNo, so
    ''' saving an existing number replaces its row. A failed delete stops before the insert.
    ''' </summary>
    Private Sub SaveDet()
        Dim SQL As String = ""
        Dim Cert As String = ""

        If SaveValidate() = False Then Exit Sub

        If Trim(txtCertNo.Text) = "" Then
            ' CertID comes from the maximum for the current clock year, not from the year in
            ' txtDate. Example: if GenMaxCode returns 0007, the number becomes C0007/ plus the
            ' last two digits of the year, and 7 goes to txtCertNo.Tag as the CertID.
            Cert = cDB.GenMaxCode(CN, "Select Max(CertID) from Tbl_NewCert Where Year(CertDate) = " & Year(Now), 1, "0000")
            txtCertNo.Text = "C" & Cert & "/" & Strings.Right(Year(Now), 2)
            txtCertNo.Tag = Val(Cert)
        End If

        Cert = Trim(txtCertNo.Text)
        SQL = "Delete from Tbl_NewCert Where CertNo = '" & Cert & "' "
        If cDB.ExecuteQuery(SQL, CN) = False Then Exit Sub

        SQL = "Insert into Tbl_NewCert (CertID, CertNo, CertDate, Petitioner, RelType, RelName, Street, Place, Purpose, LivingType, HVill, PropVal, BuildType, OwnedBy, ConnType, DocNo, SF_No, L_Type) " &
            "Values ("
        ' CertID comes from txtCertNo.Tag, so a record loaded from the grid keeps its ID. RelType
        ' is always 0 and RelName always empty.
        SQL &= Val(txtCertNo.Tag) & ",'" & Trim(txtCertNo.Text) & "'," & cGen.TrimD(txtDate.Value.ToShortDateString, False, False) & ",'" & Trim(txtName.Text).Replace("'", "''") & "',0,'','" &
            Trim(txtAdd.Text).Replace("'", "''") & "','" & Trim(txtPlace.Text).Replace("'", "''")
        ' Purpose and LivingType are stored as list positions, while HVill is stored as the
        ' hamlet's selected value.
        SQL &= "'," & cboPur.SelectedIndex & "," & cboLiving.SelectedIndex & "," & Val(cGen.TrimQ(cboHamlet.SelectedValue.ToString, False, True))

        ' The seven land columns, PropVal through L_Type, get zeros and empty strings when the
        ' panel is hidden.
        If pnlEB.Visible = False Then
            SQL &= ",0,0,0,0,'','',0) "
        Else
            ' OwnedBy, ConnType and L_Type are list positions and BuildType is the selected value.
            ' The amount is written even for purpose position 2, where its box is hidden.
            SQL &= "," & txtAmt.Value & "," & Val(cGen.TrimQ(cboBuild.SelectedValue, False, True)) & "," & cboOwn.SelectedIndex & "," & cboEB.SelectedIndex & ",'" & cGen.TrimQ(txtProofNo.Text, False, True) &
                   "','" & Trim(txtSFNo.Text).Replace("'", "''") & "'," & cboLType.SelectedIndex & ") "
        End If

        If cDB.ExecuteQuery(SQL, CN) = False Then Exit Sub
        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
        ' txtCertNo keeps the number after refresh, so a later Save overwrites this same row.
        btnRefresh.PerformClick()

    End Sub

    Private Sub cmdSaveAs_Click(sender As Object, e As EventArgs) Handles cmdSaveAs.Click
        ' Emptying the number makes SaveDet generate a new one, so the current entries are saved
        ' as a new row and the original row stays.
        txtCertNo.Text = ""
        SaveDet()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ClearControls(Panel3)
        ClearControls(pnlEB)
        ' Restores the same placeholder that GetLandDet shows when a lookup finds nothing.
        lblLand.Text = " (tifghL) "

    End Sub

    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.F6 Then btnNameKeys.PerformClick()
    End Sub


    Private Sub txtFather_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFather.KeyDown
        If e.KeyCode = Keys.F6 Then btnRelKeys.PerformClick()
    End Sub


    Private Sub txtAdd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAdd.KeyDown
        If e.KeyCode = Keys.F6 Then btnAdd1Keys.PerformClick()
    End Sub


    Private Sub txtPlace_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlace.KeyDown
        If e.KeyCode = Keys.F6 Then btnAdd2Keys.PerformClick()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmCert_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    Private Sub grdDet_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.CellFormatting
        ' Static keeps one font per handler across calls. The listed columns get it, and every
        ' other cell has its local font reset, because the grid reuses cell elements that may
        ' still carry the font from an earlier column.
        Static FF As New Font(New FontFamily("Diamond"), 9.0!, FontStyle.Regular)
        Select Case e.CellElement.ColumnInfo.Name.Trim.ToLower
            Case "petitioner", "relname", "street", "place", "pname"
                e.CellElement.Font = FF
            Case Else
                e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End Select

    End Sub

    Private Sub grdDet_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.ViewCellFormatting
        Static FF As New Font(New FontFamily("Diamond"), 9.0!, FontStyle.Regular)
        ' Header, group, filter and other non-data cells get the same font, so the captions passed
        ' to LoadDet use it too.
        If TypeOf e.CellElement Is GridHeaderCellElement Or TypeOf e.CellElement Is GridGroupContentCellElement Or TypeOf e.CellElement Is GridGroupExpanderCellElement Or TypeOf e.CellElement Is GridBrowseCellElement Or TypeOf e.CellElement Is GridColumnGroupCellElement Or TypeOf e.CellElement Is GridFilterComboBoxCellElement Then e.CellElement.Font = FF
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadDet(grdDet, "Select CertID, CertNo, CertDate, Petitioner, Street, Place, PName " &
                "FROM qryCertNew " &
                "ORDER BY Cert_ID ", "rhd;W tupir, rhd;W vz;, rhd;W Bjjp, kDjhuh; bgau;, bjU bgau;, nlk;, rhd;W jd;ik ", "Petitioner", 0.0F, False, True)
        ' Runs after every load so the date column keeps its dd/MM/yyyy format.
        FormatCols()
    End Sub

    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click

    End Sub

    ''' <summary>
    ''' Reads the current row's CertNo and loads the full record by it. Combos are set by stored
    ''' value, except cboLType, which is set by position. The final GetLandDet rebuilds the land
    ''' Tags, and with ownership position 1 it empties the proof number that was just loaded. If no
    ''' record is found, the form is cleared.
    ''' </summary>
    Private Sub grdDet_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellDoubleClick
        Dim Cert As String = cGen.TrimQ(grdDet.CurrentRow.Cells("CertNo").Value, False, True)
        Dim DR As DataRow = Nothing

        DR = cDB.GetRowValueAt("Select * from Tbl_NewCert Where CertNo = '" & Cert & "' ", CN)
        If DR IsNot Nothing Then
            txtCertNo.Text = Cert
            txtCertNo.Tag = Val(DR("CertID"))
            If IsDate(DR("CertDate")) Then txtDate.Value = DR("CertDate")
            txtName.Text = cGen.TrimQ(DR("Petitioner"), False, True)
            txtAdd.Text = cGen.TrimQ(DR("Street"), False, True)
            txtPlace.Text = cGen.TrimQ(DR("Place"), False, True)
            cboHamlet.SelectedValue = cGen.TrimQ(DR("HVill"), False, True)
            cboPur.SelectedValue = cGen.TrimQ(DR("Purpose"), False, True)
            cboLiving.SelectedValue = cGen.TrimQ(DR("LivingType"), False, True)
            cboBuild.SelectedValue = cGen.TrimQ(DR("BuildType"), False, True)
            cboOwn.SelectedValue = cGen.TrimQ(DR("OwnedBy"), False, True)
            cboEB.SelectedValue = cGen.TrimQ(DR("ConnType"), False, True)
            cboLType.SelectedIndex = CInt(Val(cGen.TrimQ(DR("L_Type"), False, True)))
            txtSFNo.Text = cGen.TrimQ(DR("SF_No"), False, True)
            txtProofNo.Text = cGen.TrimQ(DR("DocNo"), False, True)
            txtAmt.Value = Val(cGen.TrimQ(DR("PropVal"), False, True))
            GetLandDet()
        Else
            cmdNew.PerformClick()
        End If
        DR = Nothing

    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
        Dim SQL As String = ""

        If Trim(txtCertNo.Text) = "" Then
            TamilMsg("ePf;f Btz;oa rhd;wpid Bju;t[ bra;at[k; ", MessageBoxButtons.OK, "")
            txtCertNo.Focus()
            Exit Sub
        End If

        ' The confirmation defaults to No, so pressing Enter cancels.
        If MessageBox.Show("Are you sure to Delete ?" & vbCrLf & "Cert No : " & Trim(txtCertNo.Text), cGen.AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then Exit Sub

        SQL = "Delete from Tbl_NewCert Where CertNo = '" & Trim(txtCertNo.Text) & "' "
        If cDB.ExecuteQuery(SQL, CN) = False Then Exit Sub
        TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, "")
        ' Clears the form, which hides the buttons, then reloads the grid without the deleted row.
        cmdNew.PerformClick()
        btnRefresh.PerformClick()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Call PrintExample()
    End Sub


    Private Sub PrintExample()

        ' "/" is not allowed in a file name, so C0007/NN becomes C0007-NN.pdf under the Certs
        ' folder. Each print of the same number overwrites that file.
        Dim FL As String = cGen.AppPath & "Certs\" & Trim(txtCertNo.Text).Replace("/", "-") & ".pdf"
        Dim clsF As New clsFileOP : Dim DT As DataTable = Nothing

        ' The existing PDF is rewritten, so printing stops while another program holds it open.
        If clsF.FileInUse(FL) Then
            Msg("Please close the opened file and try again !", False, "", True)
            Exit Sub
        End If


        ' Create a PdfDocument object.
        ' This represents the PDF file you are creating.
        ' In this example we use A4.

        Try
            ' Units are inches, so every coordinate and width in DrawTextBox is in inches.
            Document = New PdfFileWriter.PdfDocument(PdfFileWriter.PaperType.A4, False,
                    PdfFileWriter.UnitOfMeasure.Inch, FL)
            Document.Debug = False


            ' Define document properties (optional)
            Dim Info As PdfFileWriter.PdfInfo = PdfFileWriter.PdfInfo.CreatePdfInfo(Document)

            Info.Title("CalroNia Modern Certification")
            Info.Author("Sample Software House")
            Info.Keywords("CalroNia Modern Version")
            Info.Subject("CalroNia Certification Module")

            ' Create a page object and a content object.
            ' These are added to the end of the document.
            Page = New PdfFileWriter.PdfPage(Document)
            Contents = New PdfFileWriter.PdfContents(Page)

            ' Needs Document and Contents, which are set just above. The text comes from the saved
            ' database row, so unsaved edits do not print.
            DrawTextBox()

            ' Write the PDF file. 

            Document.CreateFile()

            ' The PDF is opened only after the file has been written and found on disk.
            If clsF.FileIsExists(FL) Then clsF.OpenFile(FL)

        Catch ex As Exception
            ' On any failure the partly built document is disposed and the message is shown;
            ' nothing is opened.
            If Document IsNot Nothing Then Document.Dispose()
            MsgErr(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the title and body wording from the saved qryCertNew row according to Purpose, then
    ''' draws the title, the body, the place line, the date and the signer caption. If no row is
    ''' found, or Purpose is outside 0 to 3, the title and body are empty and only the lower lines
    ''' print.
    ''' </summary>
    Private Sub DrawTextBox()

        Dim DR As DataRow = Nothing
        Dim Titl As String = ""
        Dim CertTxt As String = ""
        Dim GovTxt As String = ""
        Dim Petitioner As String = ""
        Dim Add1 As String = ""
        Dim Add2 As String = ""
        Dim mPurp As Integer = 0
        Dim mDoc As String = ""
        Dim mProofDet As String = ""
        Dim SFNo As String = ""
        Dim LType As String = ""

        DR = cDB.GetRowValueAt("Select * from qryCertNew Where CertNo = '" & Trim(txtCertNo.Text) & "' ", CN)
        If DR IsNot Nothing Then
            Add1 = cGen.TrimQ(DR("Street"), False, True)
            Add2 = cGen.TrimQ(DR("Place"), False, True)
            SFNo = cGen.TrimQ(DR("SF_No"), False, True)
            LType = cGen.TrimQ(DR("LTName"), False, True)
            mPurp = CInt(Val(cGen.TrimQ(DR("Purpose"), False, True)))

            ' Here Petitioner gathers the address. Example: Street A and Place B give "A, B, ".
            ' The hamlet name is appended only when HVill is above 1, so HVill 2 with HName H
            ' gives "A, B, H".
            If Add1 <> "" Then Petitioner = Petitioner & Add1 & ", "
            If Add2 <> "" Then Petitioner = Petitioner & Add2 & ", "
            If Val(cGen.TrimQ(DR("HVill"), False, True)) > 1 Then Petitioner &= cGen.TrimQ(DR("HName"), False, True)

            Select Case mPurp
                Case 0
                    Titl = "rhd;W"
                    ' Purposes 0 and 1 share this sentence and differ only in the closing line.
                    GovTxt = String.Format("{0} tl;lk;, {1} fpuhkk;, {2} vd;w Kftupapy; {3} trpj;J tUk; {4} vd;gth; Bkw;go Kftupapy; trpj;J tUfpwhu; vd tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ.", Taluk, VillCode & "." & VillNameWithCode, Petitioner, cGen.TrimQ(DR("LName"), False, True), cGen.TrimQ(DR("Petitioner"), False, True)) & vbCrLf & vbCrLf
                    GovTxt &= "nr;rhd;W Bkw;go egu; nA;F jhd; trpf;fpwhu; vd;gjw;fhf kl;Lk; tHA;fg;gLfpwJ."
                Case 1
                    Titl = "rhd;W"
                    GovTxt = String.Format("{0} tl;lk;, {1} fpuhkk;, {2} vd;w Kftupapy; {3} trpj;J tUk; {4} vd;gth; Bkw;go Kftupapy; trpj;J tUfpwhu; vd tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ.", Taluk, VillCode & "." & VillNameWithCode, Petitioner, cGen.TrimQ(DR("LName"), False, True), cGen.TrimQ(DR("Petitioner"), False, True)) & vbCrLf & vbCrLf
                    GovTxt &= "nr;rhd;W Bkw;go egu; bgaupy; tA;fpf;fzf;F JtA;Ftjw;fhf kl;Lk; tHA;fg;gLfpwJ."
                Case 2
                    Titl = "kpd; nizg;g[ bgWtjw;fhd rhd;W"
                    ' The village part of the address appears only when chkVill is checked. The
                    ' text ends at the survey-number caption so that SFNo, drawn next in Arial,
                    ' follows it.
                    GovTxt = String.Format("{0} tl;lk;, {1} {2} vd;w Kftupapy; trpj;J tUk; {3} vd;gth; jw;BghJ {5} fpuhkk;, muR {4} ru;Bt vz;: ", Taluk, IIf(chkVill.Checked, VillCode & "." & VillNameWithCode & " fpuhkk;,", ""), Petitioner, cGen.TrimQ(DR("Petitioner"), False, True), LType, VillCode & "." & VillNameWithCode)
                    ' Wording branches on LType 3 and includes OName and DocNo otherwise; ConnType
                    ' 0 picks one phrase and any other value the second.
                    CertTxt = String.Format("-y;, {0} {1}. " & IIf(Val(cGen.TrimQ(DR("LType"), False, True)) = 3.0, "njd; Bkw;Tiu Bkw;go egUf;Fk;, njd; mokid muRf;F brhe;jkhdjhFk;. muRf;F Bjitg;gLk; gl;rj;jpy; ve;jtpj Kd;dwptpg;g[kpd;wp kpd; nizg;g[ Jz;of;fg;gLk; vd;w epge;jida[ld;,", "njd; Bkw;Tiua[k;, mokida[k; Bkw;go egUf;F " & cGen.TrimQ(DR("OName"), False, True) & " vz; : " & cGen.TrimQ(DR("DocNo"), False, True) & "-d; go brhe;jkhdjhFk;.") & " Bkw;go fl;olj;jpw;F {2} kpd; nizg;g[ tHA;fyhk; vd gupe;Jiu bra;fpBwd;.", cGen.TrimQ(DR("BName"), False, True), IIf(Val(cGen.TrimQ(DR("ConnType"), False, True)) = 0, "fl;o cs;shu;", "fl;l cj;Bjrpj;Js;shu;"), cGen.TrimQ(DR("CName"), False, True)) & vbCrLf & vbCrLf
                    CertTxt &= "nr;rhd;W Bkw;go fl;olj;jpw;F kpd; nizg;g[ bgWtjw;fhf tHA;fg;gLfpwJ."
                Case 3
                    Titl = "brhj;J tptuk;"
                    GovTxt = String.Format("{0} tl;lk;, {1} fpuhkk;, {2} vd;w Kftupapy; trpj;J tUk; {3} vd;gtUf;F muR {4} ru;Bt vz;: ", Taluk, VillCode & "." & VillNameWithCode, Petitioner, cGen.TrimQ(DR("Petitioner"), False, True), LType)
                    ' PropVal passes through Val and prints as a plain number with no grouping.
                    CertTxt = "-y;, cs;s " & cGen.TrimQ(DR("BName"), False, True) & ", " & cGen.TrimQ(DR("OName"), False, True) & " vz; : " & cGen.TrimQ(DR("DocNo"), False, True) & "-d; go brhe;jkhf cs;sJ. njd; jw;fhy re;ij kjpg;g[ Rkhu; U}." & Val(cGen.TrimQ(DR("PropVal"), False, True)) & "/- bgWk; vd;W rhd;wspf;fg;gLfpwJ." & vbCrLf & vbCrLf & vbCrLf
                    CertTxt &= "// vd; Kd;ghf //" & vbCrLf
            End Select

        End If
        DR = Nothing

        ' Save the state of the graphics before performing
        ' any transformations.
        Contents.SaveGraphicsState()
        ' Move the origin 1.1 units right and up from the bottom left of the page.

        Contents.Translate(1.1, 1.1)

        ' AC is the reference height in inches above the translated origin. The title sits at
        ' AC+1.7 and the body at AC+1.0, and the lower lines sit at AC-BC, where BC grows
        ' downward.
        Dim AC As Double = 8.5
        Dim BC As Double = 0.0


        ' Create a TextBox object and draw it at the current page offset.

        Dim PF As Double = 9.5
        ' Every box is 6.5 inches wide.
        Dim TB As New PdfFileWriter.TextBox(6.5, 0.0, 0.5)
        Dim MV As PdfFileWriter.PdfFont, BV As PdfFileWriter.PdfFont, MA As PdfFileWriter.PdfFont, BA As PdfFileWriter.PdfFont

        ' The regular and bold faces carry the body and title text, and the Arial faces carry the
        ' certificate and survey numbers.
        MV = PdfFileWriter.PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Regular, True)
        BV = PdfFileWriter.PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Bold, True)
        MA = PdfFileWriter.PdfFont.CreatePdfFont(Document, "Arial", FontStyle.Regular, True)
        BA = PdfFileWriter.PdfFont.CreatePdfFont(Document, "Arial", FontStyle.Bold, True)


        TB.AddText(BV, 13.5, PdfFileWriter.DrawStyle.Underline, Titl & vbCrLf)
        TB.AddText(MA, 8.5, Trim(txtCertNo.Text))
        ' The title is centred, and the certificate number follows it in the same box.
        Contents.DrawText(0.0, (AC + 1.7), 0.0, 0, 0.01, 0.05, PdfFileWriter.TextBoxJustify.Center, TB)

        TB = New PdfFileWriter.TextBox(6.5, 0.5, 0.5)
        TB.AddText(MV, 10.5, GovTxt)
        If mPurp >= 2 Then TB.AddText(MA, 10.5, SFNo)
        TB.AddText(MV, 10.5, CertTxt)
        ' The body is justified to full width. For purposes 2 and 3 the survey number sits between
        ' GovTxt and CertTxt.
        Contents.DrawText(-0.2, (AC + 1.0), 0.0, 0, 0.1, 0.05, PdfFileWriter.TextBoxJustify.FitToWidth, TB)


        ' The body's height sets the gap below it, scaled 1.5 for purpose 3. Example: a 2.0-inch
        ' body gives BC 3.0 and a place line at 5.5, while other purposes put it at 6.5.
        BC = TB.BoxHeight * IIf(mPurp = 3, 1.5, 1)


        TB = New PdfFileWriter.TextBox(6.5, 0.0, 0.5)
        TB.AddText(MV, 10.5, "nlk; :  " & VillCode & "." & VillNameWithCode)
        Contents.DrawText(-0.2, (AC - BC), 0.0, 0, 0.1, 0.05, PdfFileWriter.TextBoxJustify.FitToWidth, TB)
        ' Adds the place line's own height, scaled 1.4 for purposes 2 and up and 1.2 otherwise.
        ' Example: a 0.2-inch line adds 0.28, so BC 2.0 becomes 2.28 and the date line sits at
        ' 6.22.
        BC += TB.BoxHeight * IIf(mPurp >= 2, 1.4, 1.2)

        TB = New PdfFileWriter.TextBox(6.5, 0.0, 0.5)
        ' The date printed is today's date, not the stored CertDate.
        TB.AddText(MV, 10.5, "ehs; :  " & Format(Date.Today, "dd.MM.yyyy"))
        Contents.DrawText(-0.2, (AC - BC), 0.0, 0, 0.1, 0.05, PdfFileWriter.TextBoxJustify.FitToWidth, TB)

        TB = New PdfFileWriter.TextBox(6.5, 0.0, 0.5)
        TB.AddText(MV, 10.5, "fpuhk epu;thf mYtyu;")
        ' The signer caption shares the date's height, shifted 4.5 inches to the right.
        Contents.DrawText(4.5, (AC - BC), 0.0, 0, 0.1, 0.05, PdfFileWriter.TextBoxJustify.FitToWidth, TB)

        ' Restore the graphics state so that future uses
        ' of Contents are not subject to the transformations we
        ' applied above.

        Contents.RestoreGraphicsState()

    End Sub

    Private Sub cboLType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLType.SelectedIndexChanged

    End Sub
End Class
