Option Compare Text
Imports Telerik.WinControls.UI
''' <summary>
''' Form that applies one set of edits to several Tbl_Adangal rows at once. Each check box enables
''' its own group box, and cmdSave_Click writes only the fields whose group box is enabled. The
''' write goes to every row whose SF_No is listed in strSFNos.
''' </summary>
Public Class FrmMulti
    ''' <summary>
    ''' Read only once, by InitData. If more than one flag is true, the later test wins, so
    ''' blnNatham overrides the rest. For example, blnNanchai and blnNatham both true leave LType
    ''' value 9 selected.
    ''' </summary>
    Public blnPunchai As Boolean
    Public blnNanchai As Boolean
    Public blnPoromboke As Boolean
    Public blnNatham As Boolean
    ''' <summary>
    ''' Pasted verbatim into "SF_No IN (...)" and "SF_N IN (...)", so it must already be a
    ''' comma-separated SQL list such as "'12','13'". Saving strips the quotes and splits on commas
    ''' to get each number: "'12','13'" becomes "12,13", then {"12","13"}.
    ''' </summary>
    Public strSFNos As String = ""

    Public Sub New()
        InitializeComponent()
        panelBottom.BackColor = softBackColor
    End Sub

    ''' <summary>
    ''' Called from Load. The lists must be filled before any SelectedValue or SelectedIndex is set.
    ''' The structure grid is built last, and SetValue is then called directly so the check box
    ''' rules match the preselected land type.
    ''' </summary>
    Public Sub InitData()
        lblVill.Text = (VillCode + "." + VillNameWithCode)
        cDB.SetComboList(CN, cboLType, "Select * from Tbl_LType Order by LIdx ", "LTName", "LIdx", False)
        cDB.SetComboList(CN, cboUOM, "Select * from Tbl_UOM Order by uIdx", "UName", "uIdx", False)
        cDB.SetComboList(CN, cboSource, "Select * from Tbl_Source Order by Source_ID", "SourceName", "Source_ID", False)
        cDB.SetComboList(CN, cboClass, "Select * from Tbl_Class Order by Class_ID", "ClassName", "Class_ID", False)
        ' Two fixed entries. Save stores only whether the index is above 0, so index 0 is written
        ' as False and index 1 as True.
        With cboAgri
            .Items.Clear()
            .Items.Add("ny;iy")
            .Items.Add("cs;sJ")
            .SelectedIndex = 0
        End With
        If cboLType.Items.Count > 0 Then
            If blnPunchai = True Then
                cboLType.SelectedValue = 1
            End If
            If blnNanchai = True Then
                cboLType.SelectedValue = 2
            End If
            If blnPoromboke = True Then
                cboLType.SelectedValue = 3
            End If
            If blnNatham = True Then
                cboLType.SelectedValue = 9
            End If
        End If
        If cboUOM.Items.Count > 0 Then cboUOM.SelectedIndex = 0
        If cboSource.Items.Count > 0 Then cboSource.SelectedIndex = 0
        If cboClass.Items.Count > 0 Then cboClass.SelectedIndex = 0
        ' GetStruct runs after the combo lists are loaded. SetValue is called explicitly rather
        ' than relying on a selection-change event.
        GetStruct() : SetValue()
    End Sub

    ''' <summary>
    ''' Only an edit in the last column rebuilds the summary row; edits to other columns leave it as
    ''' it was.
    ''' </summary>
    Private Sub grdStruct_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdStruct.CellEndEdit
        If e.ColumnIndex = grdStruct.Columns.Count - 1 Then CalcSTotal()
    End Sub

    ''' <summary>
    ''' One font shared by every grid cell, created on first use and disposed in
    ''' FrmMulti_FormClosed.
    ''' </summary>
    Private ftStruct As Font

    Private Sub grdStruct_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdStruct.CellFormatting
        ' CellFormatting fires for each visible cell on every repaint, so the font is created once
        ' and reused instead of allocating one per call.
        If ftStruct Is Nothing Then ftStruct = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        e.CellElement.Font = ftStruct
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdStruct_CellFormatting gives the cells.
    ''' </summary>
    Private Sub grdStruct_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles grdStruct.CellEditorInitialized
        ' When the active editor is not a BaseInputEditor, or has no element, the chained TryCast
        ' yields Nothing and the editor keeps its default font.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles grdStruct. It sets only header cells; data cells get their
    ''' font from grdStruct_CellFormatting. The Static font is created once per form instance.
    ''' </summary>
    Private Sub grdMem_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdStruct.ViewCellFormatting
        Static ft As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        If TypeOf (e.CellElement) Is GridHeaderCellElement Then
            e.CellElement.Font = ft
        End If
    End Sub
    ''' <summary>
    ''' Clears any summary rows, then adds one bottom row that sums column colAres. For example, a
    ''' sum of 1.5 is shown as "  1.500".
    ''' </summary>
    Private Sub CalcSTotal()
        With grdStruct
            For tI = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(tI)
            Next

            For tI = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(tI)
            Next

            Dim svalue As New GridViewSummaryRowItem
            svalue.Add(New GridViewSummaryItem("colAres", "  {0:N3}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(svalue)
        End With

        ' Marks the shared saved flag as stale; cmdSave_Click sets it back to True after a full
        ' save.
        blnAdangalSaved = False
    End Sub

    ''' <summary>
    ''' Loads the structure choices into colStruct, sets the two headers, and resets the grid to
    ''' four blank rows. Every row loop in this form stops at the first row whose column 0 is empty
    ''' or 0.
    ''' </summary>
    Private Sub GetStruct()
        Dim cbo As GridViewComboBoxColumn = grdStruct.Columns("colStruct")
        If (cbo IsNot Nothing) Then
            cDB.SetComboList(CN, cbo, "Select * from Tbl_Struct Order by SIdX ASC", "StName", "SIdx", False)
        End If

        With grdStruct
            ' The header text is written in the form the Diamond font renders, which
            ' grdMem_ViewCellFormatting applies to header cells.
            .Columns(0).HeaderText = "fpzW gk;g[brl; tptuA;fs;"
            .Columns(1).HeaderText = "gug;g["
            .Rows.Clear()

            For tI = 1 To 4
                .Rows.AddNew()
            Next
        End With
    End Sub
    ''' <summary>
    ''' Builds a comma-separated description of the grid: each row's name (cell 2) is followed by
    ''' its extent (cell 1) to three decimals when that extent is above 0. For example, rows
    ''' ("Well", 2.5) and ("Tank", 0) give "Well 2.500, Tank". Rows with nothing in them add
    ''' nothing.
    ''' </summary>
    Private Function GetWaterRes() As String
        Dim strWR As String = ""
        Dim strWC As String = ""

        For tI = 0 To grdStruct.RowCount - 1
            ' Column 0 holds the structure id chosen in the combo, column 1 the extent, and column
            ' 2 the name filled in by grdStruct_CellValueChanged.
            strWC = Trim(grdStruct.Rows(tI).Cells(2).Value & " " & IIf(grdStruct.Rows(tI).Cells(1).Value > 0, FormatNumber(grdStruct.Rows(tI).Cells(1).Value, 3), ""))
            strWR = strWR & IIf(strWR = "", strWC, IIf(strWC = "", "", ", " & strWC))
        Next

        Return strWR
    End Function
    ''' <summary>
    ''' After InitData, every RadGroupBox placed directly on the form is disabled. A frame then
    ''' becomes editable, and therefore saved, only when its check box is ticked. Group boxes nested
    ''' inside other containers are not in Me.Controls and are left alone.
    ''' </summary>
    Private Sub FrmMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitData() : EnableFrames(False)
    End Sub
    Private Sub EnableFrames(bEnabled As Boolean)
        On Error Resume Next
        Dim ctls As Control
        For Each ctls In Me.Controls
            If TypeOf ctls Is Telerik.WinControls.UI.RadGroupBox Then ctls.Enabled = bEnabled
        Next
    End Sub

    ''' <summary>
    ''' Chooses which check boxes are usable from the list position of cboLType, not from its LType
    ''' value. Positions 1 to 3 follow the LIdx order of the list; any other position leaves the
    ''' enabled states unchanged. Disabling a check box neither unticks it nor disables its frame,
    ''' so a frame enabled earlier is still saved. chkArea, chkRem, chkVill and chkLandTyp are never
    ''' touched here.
    ''' </summary>
    Private Sub SetValue()
        Select Case cboLType.SelectedIndex
            Case 1
                chkClass.Enabled = False
                chkSource.Enabled = False
                chkPatta.Enabled = True
                chkTheervai.Enabled = True
                chkBogam.Enabled = False
                chkStruct.Enabled = True
                chkAgri.Enabled = True
                chkLines.Enabled = True

            Case 2
                chkClass.Enabled = False
                chkSource.Enabled = True
                chkPatta.Enabled = True
                chkTheervai.Enabled = True
                chkBogam.Enabled = True
                chkStruct.Enabled = True
                chkAgri.Enabled = True
                chkLines.Enabled = True

            Case 3
                chkPatta.Enabled = False
                chkClass.Enabled = True
                chkSource.Enabled = False
                chkTheervai.Enabled = True
                chkBogam.Enabled = False
                chkStruct.Enabled = False
                chkAgri.Enabled = False
                chkLines.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Every check box handler below follows the same pattern: tie the frame's enabled state to the
    ''' check box, focus the frame's first input, then reapply the land-type rules.
    ''' </summary>
    Private Sub chkClass_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkClass.ToggleStateChanged
        fraClass.Enabled = chkClass.Checked
        If fraClass.Enabled = True Then cboClass.Focus()
        SetValue()
    End Sub

    Private Sub chkArea_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkArea.ToggleStateChanged
        fraArea.Enabled = chkArea.Checked
        If fraArea.Enabled = True Then txtExt.Focus()
        SetValue()
    End Sub

    Private Sub chkTheervai_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkTheervai.ToggleStateChanged
        fraTheervai.Enabled = chkTheervai.Checked
        If fraTheervai.Enabled = True Then txtValue.Focus()
        SetValue()
    End Sub

    Private Sub chkBogam_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkBogam.ToggleStateChanged
        fraBogam.Enabled = chkBogam.Checked
        If fraBogam.Enabled = True Then txtBogam.Focus()
        SetValue()
    End Sub

    Private Sub chkSource_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkSource.ToggleStateChanged
        fraSource.Enabled = chkSource.Checked
        If fraSource.Enabled = True Then cboSource.Focus()
        SetValue()
    End Sub

    Private Sub chkPatta_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkPatta.ToggleStateChanged
        fraPatta.Enabled = chkPatta.Checked
        If fraPatta.Enabled = True Then txtPatta.Focus()
        SetValue()
    End Sub

    Private Sub chkRem_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkRem.ToggleStateChanged
        fraRem.Enabled = chkRem.Checked
        If fraRem.Enabled = True Then txtRem.Focus()
        SetValue()
    End Sub

    Private Sub chkAgri_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkAgri.ToggleStateChanged
        fraAgri.Enabled = chkAgri.Checked
        If fraAgri.Enabled = True Then cboAgri.Focus()
        SetValue()
    End Sub
    Private Sub chkLines_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkLines.ToggleStateChanged
        fraLines.Enabled = chkLines.Checked
        If fraLines.Enabled = True Then txtLines.Focus()
        SetValue()
    End Sub
    ''' <summary>
    ''' Rows(0) always exists because GetStruct adds four rows before any check box can be ticked.
    ''' </summary>
    Private Sub chkStruct_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkStruct.ToggleStateChanged
        fraStruct.Enabled = chkStruct.Checked
        If fraStruct.Enabled = True Then
            grdStruct.CurrentRow = grdStruct.Rows(0) : grdStruct.Rows(0).IsSelected = True
        End If
        SetValue()
    End Sub

    Private Sub cboLType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLType.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form is disposed first; the cached grid font is released after it.
    ''' </summary>
    Private Sub FrmMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
        If ftStruct IsNot Nothing Then ftStruct.Dispose() : ftStruct = Nothing
    End Sub
    ''' <summary>
    ''' Collects one line for each ticked check box whose required value is missing, shows all of
    ''' them in one message, and returns True only when nothing was collected. Val treats an empty
    ''' value as 0, so a zero amount counts as missing. The land type, structure, remarks, lines,
    ''' agri and village frames are not checked here.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        Dim strMsg As String = ""

        If (chkClass.Checked = True And Val(cboClass.SelectedValue) = 0) Then strMsg = strMsg + "epyj;jpd; jd;ik" + vbCrLf
        If (chkBogam.Checked = True And Val(txtBogam.Value) = 0) Then strMsg = strMsg + "Bghfk;" + vbCrLf
        If (chkSource.Checked = True And Val(cboSource.SelectedValue) = 0) Then strMsg = strMsg + "ePu;ghrd tifghL" + vbCrLf
        If (chkArea.Checked = True And Val(txtExt.Value) = 0) Then strMsg = strMsg + "gug;g[" + vbCrLf
        If (chkTheervai.Checked = True And Val(txtValue.Value) = 0) Then strMsg = strMsg + "jPu;it" + vbCrLf
        If chkPatta.Checked = True Then
            If Trim(txtPatta.Text) = "" Then strMsg = strMsg + "gl;lh vz;" + vbCrLf
            If Trim(txtName.Text) = "" Then strMsg = strMsg + "gl;lhjhuh; bgau;" + vbCrLf
        End If

        If strMsg <> "" Then TamilMsg(strMsg & vbCrLf & "Mfpa tptuA;fis cs;sPL bra;at[k; ", MessageBoxButtons.OK, "")
        ' IIf returns an Object, which is converted to the Boolean result.
        Return IIf(strMsg = "", True, False)
    End Function

    ''' <summary>
    ''' When a structure id is picked in column 0, its name is looked up into column 2 of the same
    ''' row. Any cell change then refreshes the total extent.
    ''' </summary>
    Private Sub grdStruct_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles grdStruct.CellValueChanged
        Dim strSql As String = ""

        With grdStruct
            If e.ColumnIndex = 0 Then .Rows(e.RowIndex).Cells(2).Value = cDB.GetValueAt(CN, "Select * from Tbl_Struct Where SIdx = " & CInt(.Rows(e.RowIndex).Cells(0).Value), "StName")
        End With

        WaterResTotal()
    End Sub
    ''' <summary>
    ''' Sums column 1 from the top and stops at the first row whose structure id is 0 or empty. For
    ''' example, rows (3, 1.2), (5, 0.8) and (0, 4) give 2.0. This is the same stopping rule the
    ''' save loop uses, so the total covers exactly the rows that get inserted.
    ''' </summary>
    Private Sub WaterResTotal()
        Dim dRW As Double = 0
        Dim dSRW As Double = 0

        With grdStruct
            For tI As Integer = 0 To .Rows.Count - 1
                If Val(cGen.TrimQ(.Rows(tI).Cells(0).Value, False, True)) = 0 Then Exit For
                dRW = Val(cGen.TrimQ(.Rows(tI).Cells(1).Value, False, True))
                dSRW = dSRW + dRW
            Next
        End With

        txtWaterAres.Value = dSRW
    End Sub
    ''' <summary>
    ''' Runs in this order: validate, build the SET list from the enabled frames, update the
    ''' selected rows, normalise fields across the whole table, copy village numbers, replace
    ''' structure rows, then add or update the patta. Any ExecuteQuery that fails ends the method,
    ''' and updates already run stay in place.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If Not SaveValidate() Then Exit Sub

        Dim strSql As String = ""
        Dim strSql1 As String = ""
        ' Filled first because the WaterRes clause below reads this text box.
        txtWaterRes.Text = GetWaterRes()

        ' A no-op assignment that starts the SET list. Every later clause can then begin with ",
        ' ", and the UPDATE is still valid when no frame is enabled.
        strSql = " G_No = G_No "
        If fraType.Enabled = True Then strSql = strSql & ", LType = " & Val(cboLType.SelectedValue)
        If fraArea.Enabled = True Then strSql = strSql & ", Ext = " & Val(txtExt.Value) & ", UOM = " & Val(cGen.TrimQ(cboUOM.SelectedValue, False, True))
        If fraTheervai.Enabled = True Then strSql = strSql & ", Theervai = " & Val(txtValue.Value)
        If fraClass.Enabled = True Then strSql = strSql & ", LClass = " & Val(cboClass.SelectedValue)
        If fraPatta.Enabled = True Then strSql = strSql & ", PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "' "
        If fraBogam.Enabled = True Then strSql = strSql & ", Bogam = " & txtBogam.Value
        If fraSource.Enabled = True Then strSql = strSql & ", SrcID = " & Val(cboSource.SelectedValue)

        If fraStruct.Enabled = True Then strSql = strSql & ", WaterRes = '" & cGen.TrimQ(txtWaterRes.Text, False, True) & "', WaterResAres = " & Val(txtWaterAres.Value)
        If fraRem.Enabled = True Then strSql = strSql & ", Remarks = '" & cGen.TrimQ(txtRem.Text, False, True) & "', RemUni = " & IIf(cGen.IsUnicode(txtRem.Text), 1, 0)
        If fraVill.Enabled = True Then strSql = strSql & ", VillNo = " & txtVillNo.Value
        ' LinesAfter is written only while the land type list position is 0, 1 or 2.
        If cboLType.SelectedIndex < 3 Then
            If fraLines.Enabled = True Then strSql = strSql & ", LinesAfter = " & txtLines.Value
        End If

        ' The comparison is a Boolean, which string concatenation turns into the text True or
        ' False. Index 1, for example, gives ", AgriCensus = True".
        If fraAgri.Enabled = True Then strSql = strSql & ", AgriCensus = " & (cboAgri.SelectedIndex > 0)
        Dim strSFN As String = ""

        StatusMsg("Updating Land Details ...")
        strSql = "Update Tbl_Adangal Set " & strSql & " Where SF_No IN (" & strSFNos & ") "
        If Not cDB.ExecuteQuery(strSql, CN) Then Exit Sub

        ' These three updates cover the whole table, not only strSFNos. LClass is kept only where
        ' LType is 3, SrcID only where LType is 2, and Bogam only where LType is below 3. Their
        ' results are not checked.
        strSql = "Update Tbl_Adangal Set LClass = 0 Where LType <> 3"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Adangal Set SrcID = 0 Where LType <> 2"
        cDB.UpdateDB(strSql, CN, True)

        strSql = "Update Tbl_Adangal Set Bogam = 0 Where LType >= 3"
        cDB.UpdateDB(strSql, CN, True)

        ' Copies VillNo from each Tbl_Adangal row into the Tbl_AdangalNew row with the same SF_No.
        ' This covers every matching row, not just the edited ones.
        strSql = "Update Tbl_Adangal A Inner Join Tbl_AdangalNew B on A.SF_No = B.SF_No SET B.VillNo = A.VillNo "
        cDB.UpdateDB(strSql, CN, True)

        ' Deletes the old structure rows of every selected number, then inserts the same grid rows
        ' for each of them. SlNo is always 1, and OrdNo is the grid position counted from 1.
        If fraStruct.Enabled = True Then
            StatusMsg("Updating Structures ...")
            With grdStruct
                Dim dd As String = strSFNos.Replace("'", "")
                Dim strA() As String
                strA = Split(dd, ",")

                strSql1 = "Delete from Tbl_Struct_Det Where SF_N IN (" & strSFNos & ")"
                If Not cDB.ExecuteQuery(strSql1, CN) Then Exit Sub

                ' For example, strSFNos "'12','13'" with grid rows (3, 1.2) and (5, 0.8) gives
                ' four inserts: 12 with OrdNo 1 and 2, then 13 with OrdNo 1 and 2.
                For tJ As Integer = 0 To strA.Length - 1
                    strSFN = cGen.TrimQ(strA(tJ), False, True)
                    For tI As Integer = 0 To .Rows.Count - 1
                        If Val(cGen.TrimQ(.Rows(tI).Cells(0).Value, False, True)) = 0 Then Exit For
                        strSql1 = "Insert into Tbl_Struct_Det (SF_N,SlNo,St_ID,St_Ext,OrdNo) Values ('" & strSFN & "',1," & Val(cGen.TrimQ(.Rows(tI).Cells(0).Value, False, True)) & "," & Val(cGen.TrimQ(.Rows(tI).Cells(1).Value, False, True)) & "," & tI + 1 & ")"
                        If Not cDB.ExecuteQuery(strSql1, CN) Then Exit Sub
                    Next
                Next
            End With
        End If

        If fraPatta.Enabled = True Then
            StatusMsg("Updating Patta ...")
            ' Each character that is not an ASCII letter or digit becomes a space, so "12/A"
            ' becomes "12 A". This cleaned copy is used only for the emptiness test and the
            ' numeric Patta_No. PattaNo itself stores the typed text.
            Dim strPatta As String = System.Text.RegularExpressions.Regex.Replace(Trim(txtPatta.Text), "[^a-zA-Z0-9]", " ")

            If Trim(strPatta) <> "" Then
                Dim tPattaNo As Integer = cGen.OnlyInteger(strPatta)

                ' Keyed on the typed PattaNo text: an existing row gets its owner name and number
                ' updated; otherwise a new row is inserted.
                If cDB.RecFound("Select * from Tbl_Patta Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "'", CN) Then
                    strSql1 = "Update Tbl_Patta Set OwnerName = '" & cGen.TrimQ(txtName.Text, False, True) & "', Patta_No = " & tPattaNo & ", PattaUni = " & IIf(cGen.IsUnicode(txtPatta.Text), 1, 0) & " Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "'"
                Else
                    strSql1 = "Insert into Tbl_Patta (PattaNo,Patta_No,OwnerName,PattaUni) Values ('" & cGen.TrimQ(txtPatta.Text, False, True) & "'," & tPattaNo & ",'" & cGen.TrimQ(txtName.Text, False, True) & "'," & IIf(cGen.IsUnicode(txtPatta.Text), 1, 0) & ") "
                End If

                If Not cDB.ExecuteQuery(strSql1, CN) Then Exit Sub
            End If
        End If

        ' Reached only when every checked statement succeeded; this clears the unsaved state set
        ' by CalcSTotal.
        blnAdangalSaved = True : StatusMsg("")
        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
    End Sub

    ''' <summary>
    ''' Fills the owner name from the first Tbl_Patta row with this PattaNo, but only while the name
    ''' box is empty, so a name already typed is kept.
    ''' </summary>
    Private Sub txtPatta_LostFocus(sender As Object, e As EventArgs) Handles txtPatta.LostFocus
        If Trim(txtName.Text) = "" Then txtName.Text = CStr(cDB.GetValueAt(CN, "Select Top 1 * from Tbl_Patta Where PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "' ", "OwnerName"))
    End Sub

    Private Sub btnName_Click(sender As Object, e As EventArgs) Handles btnName.Click
        GetKeyValue(txtName)
    End Sub

    Private Sub btnRem_Click(sender As Object, e As EventArgs) Handles btnRem.Click
        GetKeyValue(txtRem)
    End Sub
    ''' <summary>
    ''' Enter moves to the next control like Tab, Escape closes the form through cmdExit, and F4 or
    ''' Ctrl+S saves through cmdSave.
    ''' </summary>
    Private Sub FrmMulti_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdExit.PerformClick()
        ElseIf e.KeyCode = Keys.F4 Or (e.KeyCode = Keys.S And e.Control) Then
            cmdSave.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other check boxes, this one does not rerun SetValue, since the village frame
    ''' takes no part in the land-type rules.
    ''' </summary>
    Private Sub chkVill_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkVill.ToggleStateChanged
        fraVill.Enabled = chkVill.Checked
        If fraVill.Enabled = True Then txtVillNo.Focus()
    End Sub

    Private Sub cboSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSource.SelectedIndexChanged
    End Sub

    Private Sub chkLandTyp_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkLandTyp.ToggleStateChanged
        fraType.Enabled = chkLandTyp.Checked
        If fraType.Enabled = True Then cboLType.Focus()
        SetValue()
    End Sub

    Private Sub chkRemUni_CheckStateChanged(sender As Object, e As EventArgs) Handles chkRemUni.CheckStateChanged
        SetFontText()
    End Sub

    ''' <summary>
    ''' The Unicode check box picks Arial Unicode MS at size 10; otherwise the Diamond font at size
    ''' 9 is used. At save time, RemUni comes from IsUnicode on the text, not from this check box.
    ''' </summary>
    Private Sub SetFontText()
        Dim ft = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Dim ftU = New Font(New FontFamily("Arial Unicode MS"), 10, FontStyle.Regular)
        txtRem.Font = IIf(chkRemUni.Checked = True, ftU, ft)
    End Sub
End Class
