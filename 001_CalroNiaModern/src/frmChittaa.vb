Option Compare Text
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Public Class frmChittaa

    ''' <summary>
    ''' Set only by SaveValidate, which resets it to False on each call and sets it to True when
    ''' grdName has no rows and the user answers Yes to the prompt. cmdSave_Click then reads it to
    ''' choose between blnChittaSaved and blnChittaDeleted and between the two closing messages.
    ''' </summary>
    Dim blnDel As Boolean = False

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTitle.BackColor = softBackColor
        pnlTop.BackColor = softBackColor
        pnlRight.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

        ' Wired here rather than with a Handles clause. Editors opened in grdName get the same
        ' font as the cells that grdName_CellFormatting styles.
        AddHandler grdName.CellEditorInitialized, AddressOf grdName_CellEditorInitialized
    End Sub

#Region " Local Functions "

    Private Sub CalcTotal()

    End Sub

    ''' <summary>
    ''' Attached in frmChitta_Load. Only a Move action renumbers, so adding or removing rows leaves
    ''' colSlNo unchanged here. An empty grid is skipped before the action is checked.
    ''' </summary>
    Private Sub Rows_CollectionChanged(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
        If grdName.Rows.Count = 0 Then Exit Sub
        If e.Action = NotifyCollectionChangedAction.Move Then
            Call OrderNames()
        End If
    End Sub


    ''' <summary>
    ''' Writes each row's 1-based position into colSlNo. For example, after the third row moves up,
    ''' the rows read 1, 2, 3 in their new order. cmdSave_Click saves i + 1 as SlNo in any case.
    ''' </summary>
    Private Sub OrderNames()
        For i As Integer = 0 To grdName.Rows.Count - 1

            grdName.Rows(i).Cells("colSlNo").Value = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Swaps the current row with its neighbour above or below. The neighbour is moved into the
    ''' current row's index, which pushes the current row into newRowIndex, and the selection then
    ''' follows it. For example, current index 2 moving up gives newRowIndex 1, and the row at 1
    ''' goes to 2. At index 0 moving up (giving -1), or on the last row moving down, nothing
    ''' happens.
    ''' </summary>
    Private Sub MoveRow(ByRef objGrid As RadGridView, ByVal moveUp As Boolean)
        With objGrid
            Dim currentRowInfo = objGrid.CurrentRow
            If currentRowInfo Is Nothing Then
                Return
            End If
            Dim newRowIndex As Integer = If(moveUp, currentRowInfo.Index - 1, currentRowInfo.Index + 1)
            If newRowIndex < 0 OrElse newRowIndex >= objGrid.RowCount Then
                Return
            End If

            objGrid.Rows.Move(newRowIndex, currentRowInfo.Index)
            objGrid.CurrentRow = objGrid.Rows(newRowIndex)
        End With
    End Sub

    ''' <summary>
    ''' The Static font is built on the first call and reused for every cell after that, instead of
    ''' creating a Font for each formatting event. Every cell passing through this event in grdName
    ''' gets it.
    ''' </summary>
    Private Sub grdName_CellFormatting(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdName.CellFormatting
        Static oFont As New Font(New FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)
        e.CellElement.Font = oFont
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdName_CellFormatting gives the cells.
    ''' </summary>
    Private Sub grdName_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        ' The null-conditional makes oElement Nothing when the active editor is not a
        ' BaseInputEditor, and such editors are left unchanged. Unlike the formatting handlers,
        ' this creates a new Font each time an editor opens.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
    End Sub

#End Region

#Region " Form Events "

    Private Sub frmEncDet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads grdChitta for the patta number typed in txtPatta, with single quotes doubled before
    ''' the text goes into the SQL. It runs on Load, on Enter in txtPatta and whenever txtPatta
    ''' loses focus.
    ''' </summary>
    Sub GetDet()

        Call LoadDet(grdChitta, "Select SF_No, [g_d;ir], [ed;ir], TotalTheervai from qryAdangal_CrossTab Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", "ru;Bt vz;, g[d;ir, ed;ir, jPu;it", "", 0, True, True)

        ' The loop starts at 1, so the first column (SF_No) keeps its default format. Every later
        ' column gets four decimals, and the last one is then overridden to two. With the four
        ' selected columns, columns 1 and 2 show N4 and column 3 shows N2.
        For i As Integer = 1 To grdChitta.Columns.Count - 1
            Dim col As GridViewDataColumn
            col = grdChitta.Columns.Item(i)
            col.FormatString = "{0:N4}"
        Next
        grdChitta.Columns.Item(grdChitta.Columns.Count - 1).FormatString = "{0:N2}"

    End Sub

    ''' <summary>
    ''' The order matters. The Move handler is attached first, then grdChitta gets its layout from a
    ''' query on the fixed value 'XXX'. The combo lists are filled before InitDet, because InitDet
    ''' sets cboAgri.SelectedValue and the colRel, colGender and colCaste cell values, and those
    ''' need lists to match against.
    ''' </summary>
    Private Sub frmChitta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler grdName.Rows.CollectionChanged, AddressOf Rows_CollectionChanged

        Call SetWidth(Me, False, True, False)

        Call LoadDet(grdChitta, "Select SF_No, [g_d;ir], [ed;ir], TotalTheervai from qryAdangal_CrossTab Where PattaNo = 'XXX' ", "ru;Bt vz;, g[d;ir, ed;ir, jPu;it", "", 0, True, True)

        ' The Is Nothing test handles a missing column. A column of that name but of another type
        ' would make CType throw instead.
        Dim colEncumType As GridViewComboBoxColumn = CType(grdName.Columns("colRel"), GridViewComboBoxColumn)
        If Not colEncumType Is Nothing Then
            Call cDB.SetComboList(CN, colEncumType, "Select * from Tbl_Rel Where Chitta = True Order by WIdX ASC", "WName", "WIdx", False)
        End If

        cDB.SetComboList(CN, cboAgri, "Select * from Tbl_Agri Order by AIdx", "ADesc", "AIdx", False)

        Dim grdCaste As GridViewComboBoxColumn = CType(grdName.Columns("colCaste"), GridViewComboBoxColumn)
        If Not grdCaste Is Nothing Then
            cDB.SetComboList(CN, grdCaste, "Select * from Tbl_Castte Order by CIdX ASC", "Castte", "CIdx", False)
        End If

        Dim grdGender As GridViewComboBoxColumn = CType(grdName.Columns("colGender"), GridViewComboBoxColumn)
        If Not grdGender Is Nothing Then
            cDB.SetComboList(CN, grdGender, "Select * from Tbl_Gender Order by GCode ASC", "GDesc", "GCode", False)
        End If

        Call GetDet()
        Call InitDet()

        txtPatta.Focus()

    End Sub

    ''' <summary>
    ''' Builds grdName for the current patta. It adds 100 hidden columns, coll1 to coll100, that
    ''' hold each owner's sub-details as pairs: odd columns take S_SF_No and even columns take
    ''' S_Ext. The columns are added on every call, and InitDet is only called from frmChitta_Load.
    ''' </summary>
    Private Sub InitDet()
        Dim Det, SubDet As DataTable
        Det = Nothing : SubDet = Nothing

        With grdName

            For x As Integer = 1 To 100

                grdName.Columns.Add("coll" & x, "coll" & x)
                grdName.Columns("coll" & x).IsVisible = False
            Next

            .Rows.Clear()

            ' When QryPattaNames has no rows for the patta, a single row is built from Tbl_Patta
            ' instead. That row has SlNo 1, the owner name, zero codes and empty relation, mobile
            ' and Aadhaar fields.
            Dim strSql As String = "Select * from QryPattaNames Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "' Order by SlNo"

            If Not cDB.RecFound(strSql, CN) Then
                strSql = "Select 1 as SlNo, '' as RelationName, 0 as RelCode, OwnerName, 0 as CasteCode, 0 as GenCode, 0 as VillCode, '' as Mobiles, '' as AadhaarNo from Tbl_Patta Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "' Order by SlNo ASC"
            End If

            cboAgri.SelectedValue = Val(cDB.GetValueAt(CN, "Select AgriCode From Tbl_Patta Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", ""))

            Det = cDB.FillData(strSql, CN, True)

            If Det.Rows.Count > 0 Then
                For i As Integer = 0 To Det.Rows.Count - 1
                    ' The village comes from the first row only. txtVillName is cleared first
                    ' because GetVillDet looks up a name only while the box is blank, and it
                    ' resets the code to 0 when it equals modGen.VillCode.
                    If i = 0 Then
                        txtVillName.Text = ""
                        txtVillCode.Value = Val(Det.Rows(i)("VillCode"))
                        Call GetVillDet()
                    End If

                    ' Rows were cleared above, so the row just added is always at index i, and the
                    ' cells can be addressed by i.
                    .Rows.AddNew()
                    .Rows(i).Cells("colSlNo").Value = cGen.TrimQ(Det.Rows(i)("SlNo"), False, True)
                    .Rows(i).Cells("colRelation").Value = cGen.TrimQ(Det.Rows(i)("RelationName"), False, True)
                    .Rows(i).Cells("colRel").Value = Val(cGen.TrimQ(Det.Rows(i)("RelCode"), False, True))
                    .Rows(i).Cells("colOwner").Value = cGen.TrimQ(Det.Rows(i)("OwnerName"), False, True)
                    .Rows(i).Cells("colGender").Value = Val(cGen.TrimQ(Det.Rows(i)("GenCode"), False, True))
                    .Rows(i).Cells("colCaste").Value = Val(cGen.TrimQ(Det.Rows(i)("CasteCode"), False, True))
                    .Rows(i).Cells("colMobile").Value = cGen.TrimQ(Det.Rows(i)("Mobiles"), False, True)
                    .Rows(i).Cells("colAadhaar").Value = cGen.TrimQ(Det.Rows(i)("AadhaarNo"), False, True)


                    ' Top 50 pairs fill at most 100 columns, which matches coll1 to coll100. For
                    ' example, 3 sub rows fill coll1 to coll6.
                    SubDet = cDB.FillData("Select Top 50 * From Tbl_SubDet Where S_MemNo = " & Val(cGen.TrimQ(Det.Rows(i)("SlNo"), False, True)) & " And S_PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN, True)

                    Dim intColCnt As Integer = 1

                    For x As Integer = 0 To SubDet.Rows.Count - 1

                        .Rows(i).Cells("coll" & intColCnt).Value = SubDet.Rows(x)("S_SF_No")
                        .Rows(i).Cells("coll" & intColCnt + 1).Value = SubDet.Rows(x)("S_Ext")
                        intColCnt += 2
                    Next
                Next

                ' Best fit is applied to every column, including the hidden coll columns.
                For p As Integer = 0 To grdName.Columns.Count - 1
                    grdName.Columns(p).AutoSizeMode = BestFitColumnMode.DisplayedCells
                    grdName.Columns(p).BestFit()
                Next
            End If

            Det = Nothing
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns True only on reaching the final assignment; every Exit Function leaves the default
    ''' False. The village code and name are required only when cboAgri is on index 2, the same
    ''' index that enables those boxes.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        blnDel = False

        If cGen.TrimQ(txtPatta.Text, False, True) = "" Then
            TamilMsg("gl;lh vz;iz gjpt[ bra;at[k; ...", MessageBoxButtons.OK, cGen.AppName)
            txtPatta.Focus()
            Exit Function
        Else

            If grdName.Rows.Count = 0 Then
                If TamilMsg("xU gl;lhjhuh; bgaUk; Fwpg;gplg;gltpy;iy " & vbCrLf & "ne;j gjpit ePf;f Btz;Lkh ? ", MessageBoxButtons.YesNo, cGen.AppName) = Windows.Forms.DialogResult.No Then
                    TamilMsg("gl;lhjhuh; bgaiu gjpt[ bra;at[k; ...", MessageBoxButtons.OK, cGen.AppName)
                    grdName.Focus()
                    Exit Function
                Else
                    blnDel = True
                End If
            Else
                ' Only the first cell of the first row is checked. Later rows are handled by the
                ' stop condition in cmdSave_Click.
                If cGen.TrimQ(grdName.Rows(0).Cells(0).Value, False, True) = "" Then
                    TamilMsg("gl;lhjhuh; bgaiu gjpt[ bra;at[k; ...", MessageBoxButtons.OK, cGen.AppName)
                    grdName.Focus()
                    Exit Function
                End If
            End If

            If cboAgri.SelectedIndex = 2 Then
                If txtVillCode.Value = 0 Then
                    Msg("Please Enter Village Code to Proceed !", False, "", True)
                    txtVillCode.Focus()
                    Exit Function
                End If

                If Trim(txtVillName.Text) = "" Then
                    Msg("Please Enter Village Name to Proceed !", False, "", True)
                    txtVillName.Focus()
                    Exit Function
                End If
            End If

            SaveValidate = True
        End If
    End Function

    ''' <summary>
    ''' Clears the two public flags, validates, deletes the patta's Tbl_PattaNames and Tbl_SubDet
    ''' rows, and re-inserts every grid row with its sub-detail pairs. It then updates Tbl_Patta and
    ''' Tbl_10Part2, adjusts rows with GenCode 9, and adds or renames the village. If any
    ''' ExecuteQuery returns False, the save stops at that step, and statements already run are not
    ''' undone here.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strSql As String

        blnChittaSaved = False
        blnChittaDeleted = False

        If SaveValidate() = False Then Exit Sub

        strSql = ""

        strSql = "Delete from Tbl_PattaNames Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' "

        If Not cDB.ExecuteQuery(strSql, CN) Then
            Exit Sub
        End If

        ' Counts saved rows with a non-blank owner name. Its value picks the name suffix and the
        ' PattaType below.
        Dim ctr As Byte = 0

        Dim Name As String = ""
        Dim Relation As String = ""
        Dim PattaNo As String = ""
        Dim strTmp As String = ""
        Dim intPattaNo As Integer = 0
        Dim intSlNo As Integer = 0
        Dim intRelation As Integer = 0

        Dim intGender As Integer = 0
        Dim Mobile As String = ""
        Dim AadhaarNo As String = ""
        Dim FirstName As String = ""
        Dim FirstMobile As String = ""
        Dim FirstAadhaar As String = ""

        Dim VillCode As Integer = Val(modGen.VillCode)

        PattaNo = cGen.TrimQ(txtPatta.Text, False, True)

        ' Patta_No holds cGen.OnlyInteger of the patta text, after every character that is not a
        ' letter or digit has been turned into a space.
        strTmp = System.Text.RegularExpressions.Regex.Replace(PattaNo, "[^a-zA-Z0-9]", " ")

        intPattaNo = cGen.OnlyInteger(strTmp)

        With grdName
            Dim Cast As Integer = 0
            Dim intGNo As Integer

            strSql = "Delete From Tbl_SubDet Where S_PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' "

            If Not cDB.ExecuteQuery(strSql, CN) Then
                Exit Sub
            End If

            For i As Integer = 0 To (.Rows.Count - 1)
                ' Saving stops at the first row whose first cell gives Val 0, and rows after it
                ' are not inserted. SlNo is the row position i + 1, whatever colSlNo holds.
                If Val(.Rows(i).Cells(0).Value) = 0 Then Exit For
                Name = cGen.TrimQ(.Rows(i).Cells("colOwner").Value, False, True)
                Relation = cGen.TrimQ(.Rows(i).Cells("colRelation").Value, False, True)
                intRelation = Val(.Rows(i).Cells("colRel").Value)
                intSlNo = i + 1

                Cast = Val(.Rows(i).Cells("colCaste").Value)
                intGender = Val(.Rows(i).Cells("colGender").Value)

                Mobile = cGen.TrimQ(.Rows(i).Cells("colMobile").Value, False, True)
                AadhaarNo = cGen.TrimQ(.Rows(i).Cells("colAadhaar").Value, False, True)
                ' The first row's name, mobile and Aadhaar are kept for the Tbl_Patta update after
                ' the loop.
                If i = 0 Then FirstName = Name : FirstMobile = Mobile : FirstAadhaar = AadhaarNo
                ' IIf evaluates both branches. The code comes from txtVillCode only when cboAgri
                ' is on index 2; otherwise modGen.VillCode is used.
                VillCode = IIf(cboAgri.SelectedIndex = 2, txtVillCode.Value, Val(modGen.VillCode))

                strSql = "Insert into Tbl_PattaNames (PattaNo,Patta_No,RelationName,OwnerName,RelCode,GenCode,CasteCode,SlNo,Patta_Uni,VillCode,Mobiles,AadhaarNo) Values ('" & Replace(Trim(txtPatta.Text), "'", "''") & "'," & intPattaNo & ",'" & Relation & "','" & Name & "'," & intRelation & "," & intGender & "," & Cast & "," & intSlNo & "," & IIf(cGen.IsUnicode(Name), 1, 0) & "," & VillCode & ",'" & Mobile & "','" & AadhaarNo & "') "

                If Not cDB.ExecuteQuery(strSql, CN) Then
                    Exit Sub
                End If

                Dim grdSFNo As String = ""
                Dim strGNo As String = ""
                Dim grdExt As String = ""
                Dim intCnt As Integer = 1

                ' Reads the pairs coll1/coll2, coll3/coll4 and so on, until it meets a blank SF
                ' number or intCnt passes 100. For example, at intCnt 99 it reads coll99 and
                ' coll100, then 101 ends the loop, so at most 50 pairs are saved per row.
                Do

                    grdSFNo = Trim(.Rows(i).Cells("coll" & intCnt).Value)
                    If grdSFNo = "" Then Exit Do
                    grdExt = .Rows(i).Cells("coll" & intCnt + 1).Value

                    ' Only the text before the first slash feeds S_G_No. For example, "123/4A"
                    ' gives "123". The full SF number is still stored in S_SF_No.
                    Dim strgrdGers() As String = Split(grdSFNo, "/")

                    strGNo = strgrdGers(0)

                    strTmp = System.Text.RegularExpressions.Regex.Replace(strGNo, "[^a-zA-Z0-9]", " ")

                    intGNo = cGen.OnlyInteger(strTmp)

                    strSql = "Insert into Tbl_SubDet (S_MemNo, S_PattaNo, S_Patta_No, S_SF_No, S_Ext, S_G_No) Values (" & intSlNo & ",'" & Replace(Trim(txtPatta.Text), "'", "''") & "'," & intPattaNo & ",'" & Replace(grdSFNo, "'", "''") & "'," & Val(grdExt) & "," & intGNo & ") "

                    If Not cDB.ExecuteQuery(strSql, CN) Then
                        Exit Sub
                    End If

                    intCnt = intCnt + 2
                Loop Until intCnt > 100

                If Trim(Name) <> "" Then ctr = ctr + 1

            Next
        End With

        ' When more than one named owner was counted, the first owner's name gets a suffix chosen
        ' by cGen.IsUnicode. That name is what goes into Tbl_Patta and Tbl_10Part2.
        Name = FirstName : Mobile = FirstMobile : AadhaarNo = FirstAadhaar

        If ctr > 1 Then
            If cGen.IsUnicode(Name) Then
                Name = Name & " (வ)"
            Else
                Name = Name & " (t)"
            End If
        End If

        Dim bytPattaType As Byte

        ' Two or more named owners give 2 and one gives 1. It becomes 9 when ctr is 1 and
        ' intGender, which holds the gender of the last row read in the loop, is 9.
        bytPattaType = IIf(ctr > 1, 2, 1)

        If intGender = 9 And ctr = 1 Then
            bytPattaType = 9
        End If

        strSql = "Update Tbl_Patta Set OwnerName = '" & Name & "', Mobiles = '" & Mobile & "', AadhaarNo = '" & AadhaarNo & "', AgriCode = " & Val(cboAgri.SelectedValue) & ", PattaType = " & bytPattaType & " Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' "

        If Not cDB.ExecuteQuery(strSql, CN) Then
            Exit Sub
        End If

        strSql = "Update Tbl_10Part2 Set OwnerName = '" & Name & "' Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' "

        If Not cDB.ExecuteQuery(strSql, CN) Then
            Exit Sub
        End If

        ' This update has no PattaNo filter. It sets caste and relation codes to 9 on every
        ' Tbl_PattaNames row whose GenCode is 9.
        strSql = "Update Tbl_PattaNames Set CasteCode = 9, RelCode = 9 Where GenCode = 9"

        If Not cDB.ExecuteQuery(strSql, CN) Then
            Exit Sub
        End If

        ' Tbl_Vill is touched only for a code other than modGen.VillCode. A code not yet in
        ' Tbl_Vill is inserted with Taluk and District; an existing one has its village name
        ' replaced.
        If txtVillCode.Value <> Val(modGen.VillCode) Then
            Dim strVill As String = ""

            If Not cDB.RecFound("Select * from Tbl_Vill Where VillCode = '" & txtVillCode.Value & "' ", CN) Then

                strVill = "Insert Into Tbl_Vill (VillCode,Village,Taluk,District) Values('" & txtVillCode.Value & "','" & cGen.TrimQ(txtVillName.Text, False, True) & "','" & Taluk & "','" & District & "') "
            Else
                strVill = "Update Tbl_Vill Set Village = '" & cGen.TrimQ(txtVillName.Text, False, True) & "' Where VillCode = '" & txtVillCode.Value & "' "
            End If

            If Not cDB.ExecuteQuery(strVill, CN) Then
                Exit Sub
            End If

        End If

        If Not blnDel Then
            blnChittaSaved = True
            TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
        Else
            blnChittaDeleted = True
            TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, "")
        End If


        Me.Close()
    End Sub


    ''' <summary>
    ''' Only the header cells of grdChitta get the font.
    ''' </summary>
    Private Sub grdChitta_ViewCellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdChitta.ViewCellFormatting
        Static oFont As New Font(New FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)

        If TypeOf (e.CellElement) Is GridHeaderCellElement Then
            e.CellElement.Font = oFont
        End If

    End Sub

    ''' <summary>
    ''' Header, group, browse and column-group cells get the font, and so do filter cells except in
    ''' the column named sf_no, compared in lower case. Data cells are styled by
    ''' grdName_CellFormatting.
    ''' </summary>
    Private Sub grdName_ViewCellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdName.ViewCellFormatting
        Static oFont As New Font(New FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)

        If TypeOf (e.CellElement) Is GridHeaderCellElement Or TypeOf (e.CellElement) Is GridGroupContentCellElement Or TypeOf (e.CellElement) Is GridGroupExpanderCellElement Or (TypeOf (e.CellElement) Is GridFilterCellElement AndAlso e.CellElement.ColumnInfo.Name.ToString.ToLower <> "sf_no") Or TypeOf (e.CellElement) Is GridBrowseCellElement Or TypeOf (e.CellElement) Is GridColumnGroupCellElement Then
            e.CellElement.Font = oFont
        End If

    End Sub

#End Region

    Private Sub btnMemU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemU.Click
        MoveRow(grdName, True)
    End Sub

    Private Sub btnMemD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemD.Click
        MoveRow(grdName, False)
    End Sub

    Private Sub txtPatta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPatta.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetDet()
        End If
    End Sub

    Private Sub txtPatta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPatta.LostFocus
        GetDet()
    End Sub

    Private Sub grdChitta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdChitta.Click

    End Sub

    Private Sub txtPatta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPatta.TextChanged

    End Sub

    Private Sub grdName_Click(sender As Object, e As EventArgs) Handles grdName.Click

    End Sub

    Private Sub txtVillCode_ValueChanged(sender As Object, e As EventArgs) Handles txtVillCode.ValueChanged

    End Sub

    Private Sub txtVillCode_LostFocus(sender As Object, e As EventArgs) Handles txtVillCode.LostFocus
        Call GetVillDet()
    End Sub

    ''' <summary>
    ''' A code equal to modGen.VillCode counts as no outside village: both boxes are cleared and the
    ''' code becomes 0. After that, a name is looked up only when the name box is blank and the code
    ''' is above 0.
    ''' </summary>
    Private Sub GetVillDet()

        If txtVillCode.Value = Val(modGen.VillCode) Then
            txtVillName.Text = ""
            txtVillCode.Value = 0
        End If

        If Trim(txtVillName.Text) = "" Then
            If txtVillCode.Value > 0 Then
                txtVillName.Text = cDB.GetValueAt(CN, "Select Village from Tbl_Vill Where VillCode = '" & txtVillCode.Value & "' ", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 2 is the same test that SaveValidate and cmdSave_Click use for the village code and
    ''' name.
    ''' </summary>
    Private Sub cboAgri_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgri.SelectedIndexChanged
        txtVillCode.Enabled = cboAgri.SelectedIndex = 2
        txtVillName.Enabled = cboAgri.SelectedIndex = 2

    End Sub

    ''' <summary>
    ''' The colEdit column opens FrmSubDet modally, passing the owner name and putting the trimmed
    ''' patta number in the name box's Tag.
    ''' </summary>
    Private Sub grdName_CellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles grdName.CellClick
        If e.Column.Name.ToLower = "coledit" Then
            FrmSubDet.txtName.Text = Convert.ToString(grdName.CurrentRow.Cells("colOwner").Value)
            FrmSubDet.txtName.Tag = Trim(txtPatta.Text)
            FrmSubDet.ShowDialog()
        ElseIf e.Column.Name.ToLower = "colproof" Then

        End If

    End Sub

    Private Sub grdName_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles grdName.CellEndEdit
        Dim intRow As Integer

        intRow = grdName.CurrentRow.Index

        If intRow < 0 Then Exit Sub

        ' A colSlNo of 0 or less is replaced with the row's 1-based position.
        If grdName.Rows(intRow).Cells("colSlNo").Value <= 0 Then grdName.Rows(intRow).Cells("colSlNo").Value = intRow + 1

    End Sub
    ''' <summary>
    ''' Refuses a blank patta number, or one that still has rows in Tbl_Adangal. Any exception is
    ''' caught and the result stays False.
    ''' </summary>
    Private Function DelValidate() As Boolean

        DelValidate = False

        Try

            If Trim(txtPatta.Text) = "" Then
                Msg("Select Valid PattaNo to Delete !", False, "", True)
                txtPatta.Focus()
                Exit Function
            End If

            If cDB.RecFound("Select * from Tbl_Adangal Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN) Then
                Msg("Patta No in Use and it cannot be Deleted !", False, "", True)
                txtPatta.Focus()
                Exit Function
            End If


            DelValidate = True
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Child rows go first: Tbl_SubDet, then Tbl_PattaNames, then Tbl_Patta. If any step returns
    ''' False, the later deletes and the closing message are skipped.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If Not DelValidate() Then Exit Sub

        If Not cDB.ExecuteQuery("Delete from Tbl_SubDet Where S_PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN) Then
            Exit Sub
        End If

        If Not cDB.ExecuteQuery("Delete from Tbl_PattaNames Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN) Then
            Exit Sub
        End If

        If Not cDB.ExecuteQuery("Delete from Tbl_Patta Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN) Then
            Exit Sub
        End If

        If Not cDB.ExecuteQuery("Delete from Tbl_Patta Where PattaNo = '" & Replace(Trim(txtPatta.Text), "'", "''") & "' ", CN) Then
            Exit Sub
        End If

        TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, "")
        Me.Close()

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Call ClearControls(Me)
        Call ClearControls(pnlTop)
        Call ClearGrid(grdName, 1)
        Call ClearGrid(grdChitta, 1)

    End Sub
End Class
