' The list screen has one grid that LoadList rebuilds from a query chosen by sTag, with a tick
' column first. It also has four read-only detail grids that ShowDetails refills whenever the
' current survey number changes. Shared fields carry the state between them: strSFNo and strPatta
' hold the current row, and ChosenSFNos sets strSFNos and the land-type flags that the multi-row
' forms receive. Those forms and frmAdangalEdit set saved or deleted flags, which the buttons test
' to decide on a reload. All queries go through ParamData on the shared connection CN. Option
' Compare Text makes the sTag and survey number comparisons ignore case.
Option Compare Text

Imports System.Data.Common
Imports Telerik.WinControls.UI

''' <summary>
''' The list screen of the Adangal (sTag ""), the imported A-Register (sTag "A") and the B-Memo
''' (sTag "B"): one row per survey number with a tick column. The current row shows its pattadars,
''' the other survey numbers of its patta, its crops (encroachments on the B-Memo screen) and its
''' structures. The buttons act on the ticked rows, or on the current row when none is ticked.
''' </summary>
Partial Public Class frmAdangalView
    Inherits Telerik.WinControls.UI.RadForm

    ' True while the lists are being filled, so the row and type events wait for the end.
    Private blnLoading As Boolean
    ''' <summary>
    ''' A single font instance serves both formatting handlers of all five grids, so no font is made
    ''' per cell.
    ''' </summary>
    Private ReadOnly fntTamil As New Font("Diamond", 9, FontStyle.Regular)

    ''' <summary>
    ''' The header cell of the tick column; the tick-all itself is the column's EnableHeaderCheckBox.
    ''' </summary>
    Class CheckBoxHeaderCell
        Inherits GridHeaderCellElement

        Public Sub New(ByVal column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

#Region "Load and selection"

    ''' <summary>
    ''' FillTypes must run before LoadList, because LoadList reads cboType's visibility and
    ''' selection.
    ''' </summary>
    Private Sub frmAdangalView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetWidth(Me, False, False, True)
        AddHandler mnuSelected.Click, AddressOf mnuSelected_Click
        AddHandler mnuUnSelected.Click, AddressOf mnuUnSelected_Click
        ' The buttons act on ticked rows, not on selected cells.
        grdAdangal.SelectionMode = GridViewSelectionMode.FullRowSelect
        ' Rows leave the grid only when LoadList rebuilds it, never through the grid itself.
        grdAdangal.MasterTemplate.AllowDeleteRow = False
        ' All B-Memo fields are poromboke, and the B-Memo menu takes the type list's place.
        cboType.Visible = (sTag <> "B")
        FillTypes()
        LoadList()
    End Sub

    Private Sub frmAdangalView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FrmMain makes the A-Register and B-Memo screens anew only when these are Nothing.
        If frmBMem Is Me Then frmBMem = Nothing
        If frmAReg Is Me Then frmAReg = Nothing
    End Sub

    ''' <summary>Land types for the filter; the first item lists every type.</summary>
    Private Sub FillTypes()
        ' The Access & operator builds captions that begin with the type number, e.g. LIdx 2 gives
        ' "2." followed by the name.
        Dim dt As DataTable = cDB.FillData("Select LIdx, LIdx & '.' & LTName as LName from Tbl_LType Where LIdx > 0 Order by LIdx", CN, True)
        If dt Is Nothing Then Exit Sub
        ' The extra row with LIdx 0 stands for every type; LoadList treats SelectedIndex 0 as no
        ' filter.
        Dim dr As DataRow = dt.NewRow()
        dr("LIdx") = 0
        dr("LName") = "midj;Jk;"
        dt.Rows.InsertAt(dr, 0)
        ' blnLoading is set while the source is swapped, so the SelectedIndexChanged events raised
        ' here do not reload the list.
        blnLoading = True
        ' The old source is dropped first so the display and value members are set before the new
        ' table binds.
        cboType.DataSource = Nothing
        cboType.DisplayMember = "LName"
        cboType.ValueMember = "LIdx"
        cboType.DataSource = dt
        cboType.SelectedIndex = 0
        blnLoading = False
    End Sub

    ''' <summary>Fills grdAdangal for the screen's sTag and the chosen land type, keeping the current survey number.</summary>
    Private Sub LoadList()
        Dim iType As Integer = 0
        ' cboType is hidden on the B-Memo screen, so iType stays 0 there and no land-type filter
        ' applies.
        If cboType.Visible AndAlso cboType.SelectedIndex > 0 Then iType = CInt(Val(cboType.SelectedValue))
        ' Natham survey numbers of the A-Register are in OnlineDataN.
        blnNatham = (sTag = "A" AndAlso iType = 9)
        Dim sSQL As String, sCaptions As String
        Select Case sTag
            Case "A"
                sSQL = "Select G_No, LName, SF_No, Ext, Theervai, SoilType, SoilQuality, PattaNo, OwnerName, PorombokeDesc from " &
                       IIf(blnNatham, "QryARegN", "QryAReg") & IIf(iType > 0, " Where LType = ?", "") & " Order by G_No, SF_No"
                ' Captions match the selected fields by position, so each caption list must keep
                ' one caption per field in the same order.
                sCaptions = "t.vz;, epy tifghL, ru;Bt vz;, gug;g[, jPu;it, kz; tif, juk;, gl;lh vz;, gl;lhjhuu; bgau;, g[wk;Bghf;F"
            Case "B"
                ' The B-Memo list takes only poromboke fields (LType 3) with G_No above 0. The
                ' left join can repeat a survey number once for each group QryEncName holds for
                ' it.
                sSQL = "Select Q.G_No, Q.SF_No, IIF(Q.Class_ID = 0, '', Q.Class_ID & '.' & Q.ClassName) as CName, Q.Ext, Q.Theervai, Q.EncNos, " &
                       "E.TotalEnc, E.Grp_No, Q.Remarks from QryAdangal AS Q LEFT JOIN QryEncName AS E ON Q.SF_No = E.SF_N " &
                       "Where Q.LType = 3 and Q.G_No > 0 Order by Q.G_No, Q.OrdNo, E.Grp_No"
                sCaptions = "bjhFg;g[ vz;, ru;Bt vz;, jd;ik, gug;g[, jPu;it, fhyp tupirfs;, Mf;ukzjhuu;fs;, Bfhg;g[ vz;, Fwpg;g["
            Case Else
                ' Val(LName) reads the leading type number of LName, the same number that
                ' ChosenSFNos reads back.
                sSQL = "Select G_No, LName, CName, SName, Bogam, SF_No, Ext, Theervai, PattaNo, OwnerName, WaterRes, Remarks, CropExtt from Qry_AdangalView" &
                       IIf(iType > 0, " Where Val(LName) = ?", "") & " Order by G_No, OrdNo"
                sCaptions = "bjhFg;g[ vz;, epy tifghL, jd;ik, ePu;ghrd tifghL, Bghfk;, ru;Bt vz;, gug;g[, jPu;it, gl;lh vz;, gl;lhjhuu; bgau;, fpzW gk;g[brl; tptuA;fs;, Fwpg;g[, rhFgo gug;g["
        End Select
        ' With no type chosen no value is passed, which matches the SQL built without a ? mark.
        Dim dt As DataTable = If(iType > 0, ParamData(sSQL, iType), ParamData(sSQL))

        MousePointer(1)
        ' strSFNo still holds the survey number shown below, so the cursor can return to that row
        ' after the rebuild.
        Dim sKeep As String = strSFNo
        Dim arrCol() As String = sCaptions.Split(","c)
        blnLoading = True
        With grdAdangal
            .Columns.Clear()
            ' The tick column always sits at index 0, so grid column iC + 1 holds table column iC.
            .Columns.Add(New CustomCheckBoxColumn With {.Name = "select", .HeaderText = "", .EnableHeaderCheckBox = True, .Width = 30})
            For iC As Integer = 0 To dt.Columns.Count - 1
                ' Columns are named after the query fields, because ShowDetails and ChosenSFNos
                ' look them up by name (SF_No, PattaNo, LName).
                Dim col As GridViewDataColumn = .Columns.Add(dt.Columns(iC).ColumnName, Trim(arrCol(iC)))
                col.ReadOnly = True
            Next
            Dim iKeep As Integer = -1
            For Each dr As DataRow In dt.Rows
                ' VB array bounds are upper indexes, so a query of 10 fields gives slots 0 to 10,
                ' with slot 0 left for the tick.
                Dim oVals(dt.Columns.Count) As Object
                oVals(0) = False
                For iC As Integer = 0 To dt.Columns.Count - 1
                    oVals(iC + 1) = IIf(IsDBNull(dr(iC)), Nothing, dr(iC))
                Next
                Dim row As GridViewRowInfo = .Rows.Add(oVals)
                ' Only the first matching row is kept, because B-Memo rows can repeat a survey
                ' number.
                If iKeep < 0 AndAlso sKeep <> "" AndAlso TrimS(dr("SF_No")) = sKeep Then iKeep = row.Index
            Next
            .BestFitColumns()
            If iKeep >= 0 Then .CurrentRow = .Rows(iKeep)
        End With
        blnLoading = False
        ' Clearing strSFNo makes ShowDetails below refill the detail grids even when the same
        ' survey number stays current. No row is ticked after a rebuild, so the tick count
        ' restarts at 0.
        intCheckedRows = 0
        strSFNo = Nothing
        ' The three buttons are disabled while the list is empty.
        btnAEdit.Enabled = grdAdangal.RowCount > 0
        btnDel.Enabled = grdAdangal.RowCount > 0
        btnEditCrop.Enabled = grdAdangal.RowCount > 0
        ShowDetails()
        MousePointer(0)
        StatusMsg(grdAdangal.RowCount & " Survey Numbers")
    End Sub

    Private Sub grdAdangal_CurrentCellChanged(sender As Object, e As CurrentCellChangedEventArgs) Handles grdAdangal.CurrentCellChanged
        ' During a rebuild the details wait for the single call at the end of LoadList.
        If Not blnLoading Then ShowDetails()
    End Sub

    ''' <summary>The pattadars, other survey numbers of the patta, crops and structures of the current row.</summary>
    Private Sub ShowDetails()
        Dim row As GridViewRowInfo = grdAdangal.CurrentRow
        Dim sSF As String = "", sPatta As String = ""
        If row IsNot Nothing AndAlso row.Index >= 0 Then
            sSF = TrimS(row.Cells("SF_No").Value)
            ' The A-Register and Adangal lists carry PattaNo; the B-Memo list does not, so there
            ' the patta stays empty and the name and patta grids are emptied.
            If grdAdangal.Columns("PattaNo") IsNot Nothing Then sPatta = TrimS(row.Cells("PattaNo").Value)
        End If
        ' Moving between the cells of one row changes nothing below.
        If strSFNo IsNot Nothing AndAlso sSF = strSFNo Then Exit Sub
        strSFNo = sSF
        strPatta = sPatta

        Dim sAReg As String = IIf(blnNatham, "QryARegN", "QryAReg")
        ' With no patta there are no pattadars and no other survey numbers to show.
        If sPatta = "" Then
            ShowTable(grdNames, Nothing, "")
            ShowTable(grdChitta, Nothing, "")
        ElseIf sTag = "A" Then
            ' Val(OrdNo) sorts the owners by number, so 10 comes after 9.
            ShowTable(grdNames, ParamData("Select OwnerNames, Gender from " & IIf(blnNatham, "QryChittaN", "QryChitta") & " Where PattaNo = ? Order by Val(OrdNo)", sPatta), "gl;lhjhuu; bgau;, ghypdk;")
            ' The survey numbers of the same patta are listed without the current one; the values
            ' bind in order, patta first and then survey number.
            ShowTable(grdChitta, ParamData("Select SF_No, LName, Ext, Theervai from " & sAReg & " Where PattaNo = ? and SF_No <> ? Order by G_No", sPatta, sSF), "ru;Bt vz;, epy tifghL, gug;g[, jPu;it")
        Else
            ShowTable(grdNames, ParamData("Select OwnerNames, Gender from QryPattaNames Where PattaNo = ? Order by SlNo", sPatta), "gl;lhjhuu; bgau;, ghypdk;")
            ShowTable(grdChitta, ParamData("Select SF_No, LName, Ext, Theervai from Qry_AAdangal Where PattaNo = ? and SF_No <> ? Order by G_No, OrdNo", sPatta, sSF), "ru;Bt vz;, epy tifghL, gug;g[, jPu;it")
        End If

        ' A row without a survey number empties the crop and structure grids and stops here.
        If sSF = "" Then
            ShowTable(grdCrops, Nothing, "")
            ShowTable(grdStruct, Nothing, "")
            Exit Sub
        End If
        If sTag = "B" Then
            ' On the B-Memo screen grdCrops lists encroachments; EncExt adds the structure extent
            ' to the crop extent.
            ShowTable(grdCrops, ParamData("Select EncNo, EncName, Encroach, StExtt + CropExtt AS EncExt from QryBMemo_Det Where SF_No = ? Order by EncNo", sSF), "t.vz;, Mf;ukzjhuu; bgau;, Mf;ukzk;, Mf;ukzg;gug;g[")
        Else
            ' Crops are joined to their names and Tamil month names and sorted by Bogam, then
            ' month order, then entry order.
            ShowTable(grdCrops, ParamData("Select C.Bogam, M.TamMon, R.CropName, C.CropExt from (Tbl_Adangal_CropNew AS C INNER JOIN Qry_Crop AS R ON C.CropIDx = R.CropId) " &
                                          "INNER JOIN Tbl_Mon AS M ON C.CropMonth = M.Monthh Where C.SF_No = ? Order by C.Bogam, M.MIdx, C.OrdNo", sSF), "Bghfk;, khjk;, gaph;, gug;g[")
        End If
        ShowTable(grdStruct, ParamData("Select StName, St_Ext from QryStruct Where SF_N = ? Order by OrdNo", sSF), "fpzW gk;g[brl; tptuA;fs;, gug;g[")
    End Sub

    ''' <summary>Shows a table in a read-only detail grid with the given captions; Nothing empties it.</summary>
    Private Sub ShowTable(ByVal grd As RadGridView, ByVal dt As DataTable, ByVal sCaptions As String)
        ' Both the source and the columns are cleared, so no column from the previous table
        ' remains.
        grd.DataSource = Nothing
        grd.Columns.Clear()
        If dt Is Nothing Then Exit Sub
        grd.DataSource = dt
        Dim arrCol() As String = sCaptions.Split(","c)
        ' Math.Min keeps a mismatch between captions and columns in range; columns beyond the
        ' captions keep the headers the grid gave them.
        For iC As Integer = 0 To Math.Min(arrCol.Length, grd.Columns.Count) - 1
            grd.Columns(iC).HeaderText = Trim(arrCol(iC))
        Next
        grd.BestFitColumns()
    End Sub

    ''' <summary>Runs a query with its values as ? parameters, in order; errors are shown and give an empty table.</summary>
    Private Function ParamData(ByVal sSQL As String, ParamArray oValues() As Object) As DataTable
        Dim dt As New DataTable
        Try
            ' CN is closed and reopened with cDB.ConnectionString on every call and closed again
            ' in Finally, so each query leaves it closed.
            If CN.State = ConnectionState.Open Then CN.Close()
            CN.ConnectionString = cDB.ConnectionString
            CN.Open()
            Using cmd As DbCommand = CN.CreateCommand()
                cmd.CommandText = sSQL
                ' The parameters have no names and bind to the ? marks by position, so oValues
                ' must follow the SQL's order.
                For Each oValue As Object In oValues
                    Dim p As DbParameter = cmd.CreateParameter()
                    p.Value = IIf(oValue Is Nothing, DBNull.Value, oValue)
                    cmd.Parameters.Add(p)
                Next
                Using dr As DbDataReader = cmd.ExecuteReader()
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            ' A failed query still returns an empty table rather than Nothing, so callers can test
            ' Rows.Count.
            MsgErr(ex.Message, "")
        Finally
            CN.Close()
        End Try
        Return dt
    End Function

    ''' <summary>The survey numbers of the ticked rows.</summary>
    Private Function CheckedSFNos() As List(Of String)
        Dim lst As New List(Of String)
        For Each row As GridViewRowInfo In GetCheckedRows(grdAdangal)
            ' A survey number repeated on several B-Memo rows is counted once, and intCheckedRows
            ' holds this distinct count.
            If Not lst.Contains(TrimS(row.Cells("SF_No").Value)) Then lst.Add(TrimS(row.Cells("SF_No").Value))
        Next
        intCheckedRows = lst.Count
        Return lst
    End Function

    ''' <summary>The ticked survey numbers, or the current one when none is ticked; sets the land type flags from the first.</summary>
    Private Function ChosenSFNos() As List(Of String)
        Dim lst As List(Of String) = CheckedSFNos()
        Dim row As GridViewRowInfo = grdAdangal.CurrentRow
        ' With nothing ticked, the current row is taken instead.
        If lst.Count = 0 AndAlso row IsNot Nothing AndAlso row.Index >= 0 Then lst.Add(TrimS(row.Cells("SF_No").Value))
        If lst.Count = 0 Then
            Msg("Please tick the Survey Numbers to continue !", False, "", True)
            Return lst
        End If
        ' B-Memo rows have no LName column, so their type stays 3 (poromboke).
        Dim iType As Integer = 3
        If sTag <> "B" Then
            For Each r As GridViewRowInfo In grdAdangal.Rows
                ' Only the first chosen survey number sets the type, e.g. an LName starting "2."
                ' gives 2 and sets only blnNanchai.
                If TrimS(r.Cells("SF_No").Value) = lst(0) Then iType = CInt(Val(TrimS(r.Cells("LName").Value))) : Exit For
            Next
        End If
        blnPunchai = (iType = 1)
        blnNanchai = (iType = 2)
        blnPoromboke = (iType = 3)
        blnNatham = (iType = 9)
        ' strSFNos is a quoted list for IN clauses with single quotes doubled, e.g. 12/1 and O'3
        ' give '12/1','O''3'.
        strSFNos = "'" & String.Join("','", lst.Select(Function(s) s.Replace("'", "''"))) & "'"
        Return lst
    End Function

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        ' Selections made while FillTypes or LoadList runs do not trigger a reload.
        If Not blnLoading Then LoadList()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadList()
    End Sub

    Private Sub grdAdangal_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdAdangal.CellFormatting, grdNames.CellFormatting, grdChitta.CellFormatting, grdCrops.CellFormatting, grdStruct.CellFormatting
        ' Names kept in the legacy encoding take the Diamond font; survey and patta numbers stay as they are.
        Select Case e.Column.Name
            ' The tick, survey number and patta number columns keep the grid's font.
            Case "select", "SF_No", "PattaNo"
                Exit Sub
        End Select
        Dim sText As String = e.CellElement.Text
        ' IsNumeric keeps numbers such as extents in the default font.
        If sText <> "" AndAlso Not IsNumeric(sText) AndAlso Not cGen.IsUnicode(sText) Then e.CellElement.Font = fntTamil
    End Sub

    Private Sub grdAdangal_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdAdangal.ViewCellFormatting, grdNames.ViewCellFormatting, grdChitta.ViewCellFormatting, grdCrops.ViewCellFormatting, grdStruct.ViewCellFormatting
        ' All captions on this screen are written for the Diamond font.
        If TypeOf e.CellElement Is GridHeaderCellElement Then e.CellElement.Font = fntTamil
    End Sub

#End Region

#Region "Buttons and keys"

    ''' <summary>
    ''' A key runs its button only when that button is visible and enabled, so it never does what
    ''' the screen has hidden or disabled; a matched key is then swallowed.
    ''' </summary>
    Private Sub frmAdangalView_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim btn As RadButton = Nothing
        If e.KeyCode = Keys.F9 Then
            btn = btnAEdit
        ElseIf e.KeyCode = Keys.F10 Then
            btn = btnEditCrop
        ElseIf e.KeyCode = Keys.Delete Then
            btn = btnDel
        ElseIf e.Control AndAlso e.KeyCode = Keys.R Then
            btn = btnRefresh
        ElseIf e.Control AndAlso e.KeyCode = Keys.N Then
            btn = btnNew
        End If
        If btn Is Nothing OrElse Not btn.Visible OrElse Not btn.Enabled Then Exit Sub
        e.Handled = True
        e.SuppressKeyPress = True
        btn.PerformClick()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' As FrmMain.mnuNewAdangal opens it.
        With frmAdangalEdit
            ' Tag "N" asks frmAdangalEdit for a new entry; Tag is set before InitData, as in
            ' EditOne.
            .Tag = "N"
            .InitData()
            .ShowDialog()
        End With
        If blnAdangalSaved Then LoadList()
    End Sub

    ''' <summary>One survey number in frmAdangalEdit: "E" to edit it, "C" for its encroachments.</summary>
    Private Sub EditOne(ByVal sSFNo As String, ByVal sMode As String)
        If sSFNo = "" Then Exit Sub
        With frmAdangalEdit
            .Tag = sMode
            ' The editor's new-entry button is hidden when a single survey number is passed.
            .cmdNew.Visible = False
            .InitData()
            ' The survey number is handed over in txtSFNo.Tag after InitData and before the dialog
            ' opens.
            .txtSFNo.Tag = sSFNo
            .ShowDialog()
        End With
        If blnAdangalSaved Then LoadList()
    End Sub

    Private Sub btnAEdit_Click(sender As Object, e As EventArgs) Handles btnAEdit.Click
        Dim lst As List(Of String) = ChosenSFNos()
        If lst.Count = 0 Then Exit Sub
        ' A single survey number opens the editor; several open FrmMulti.
        If lst.Count = 1 Then
            EditOne(lst(0), "E")
            Exit Sub
        End If
        ' The flag is cleared first, so only a save made in FrmMulti reloads the list.
        blnAdangalSaved = False
        Using frm As New FrmMulti
            ' FrmMulti receives the quoted list and the land-type flags that ChosenSFNos has just
            ' set.
            frm.strSFNos = strSFNos
            frm.blnPunchai = blnPunchai
            frm.blnNanchai = blnNanchai
            frm.blnPoromboke = blnPoromboke
            frm.blnNatham = blnNatham
            frm.ShowDialog()
        End Using
        If blnAdangalSaved Then LoadList()
    End Sub

    Private Sub grdAdangal_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdAdangal.CellDoubleClick
        If e.RowIndex < 0 OrElse e.Column Is Nothing OrElse e.Column.Name = "select" Then Exit Sub
        ' This uses strSFNo, which ShowDetails sets whenever the current cell moves to another
        ' row.
        EditOne(strSFNo, "E")
    End Sub

    Private Sub btnCEdit_Click(sender As Object, e As EventArgs) Handles btnCEdit.Click
        ' strPatta is set by ShowDetails and is empty on the B-Memo screen or for a survey number
        ' without a patta.
        If Trim(strPatta) = "" Then
            Msg("No Patta for the Survey Number !", False, "", True)
            Exit Sub
        End If
        blnChittaSaved = False
        blnChittaDeleted = False
        frmChittaa.txtPatta.Text = strPatta
        frmChittaa.GetDet()
        frmChittaa.ShowDialog()
        If blnChittaSaved Or blnChittaDeleted Then LoadList()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ' ChosenSFNos sets strSFNos and blnNatham for FrmMultiDelete. The three deleted flags are
        ' cleared, so whichever one it sets triggers the reload.
        If ChosenSFNos().Count = 0 Then Exit Sub
        blnAdangalDeleted = False
        blnARegDeleted = False
        blnBMemoDeleted = False
        Using frm As New FrmMultiDelete
            frm.strSFNo = strSFNos
            frm.sTag = sTag
            frm.blnNatham = blnNatham
            frm.ShowDialog()
        End Using
        If blnAdangalDeleted Or blnARegDeleted Or blnBMemoDeleted Then LoadList()
    End Sub

    Private Sub btnBMemoNum_Click(sender As Object, e As EventArgs) Handles btnBMemoNum.Click
        ' FrmMultiBMemo reads the ticked rows of frmBMem itself.
        If CheckedSFNos().Count = 0 Then
            Msg("Please tick the Survey Numbers to continue !", False, "", True)
            Exit Sub
        End If
        blnAdangalSaved = False
        Using frm As New FrmMultiBMemo
            frm.ShowDialog()
        End Using
        If blnAdangalSaved Then LoadList()
    End Sub

    Private Sub btnLineSpace_Click(sender As Object, e As EventArgs) Handles btnLineSpace.Click
        If ChosenSFNos().Count = 0 Then Exit Sub
        Using frm As New frmMultiLines
            frm.sStrSFNos = strSFNos
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnEditCrop_Click(sender As Object, e As EventArgs) Handles btnEditCrop.Click
        ' On the B-Memo screen the current survey number's encroachments open in frmAdangalEdit,
        ' in mode "C".
        If sTag = "B" Then
            EditOne(strSFNo, "C")
            Exit Sub
        End If
        Dim lst As List(Of String) = ChosenSFNos()
        If lst.Count = 0 Then Exit Sub
        Using frm As New frm1AMult
            ' frm1AMult takes the survey numbers unquoted and comma-joined, unlike strSFNos.
            frm.sStrSFNos = String.Join(",", lst)
            frm.ShowDialog()
        End Using
        ' strSFNo is cleared so ShowDetails refills grdCrops with the crops as they now stand.
        strSFNo = Nothing
        ShowDetails()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If MsgBox("Reset all B-Memo File Numbers ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, cGen.AppName) <> MsgBoxResult.Yes Then Exit Sub
        ' Group numbers are set to 0 in three detail tables and the master list is emptied. The
        ' first statement that fails stops the rest and skips the reload.
        For Each sSQL As String In {"Update Tbl_Enc_Det Set Grp_No = 0", "Update Tbl_Adangal_CropNew Set Grp_No = 0",
                                    "Update Tbl_Struct_Det Set Grp_No = 0", "Delete from Tbl_BMemo_Mst"}
            If Not cDB.ExecuteQuery(sSQL, CN) Then Exit Sub
        Next
        LoadList()
        Msg("B-Memo File Numbers Reset !", True, "", True)
    End Sub

#End Region

#Region "Exports"

    Private Sub mnuAll_Click(sender As Object, e As EventArgs) Handles mnuAll.Click
        If grdAdangal.RowCount = 0 Then
            Msg("No Details found in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        ' The same workbook as the selected and unselected lists, with every row.
        Dim FilePath As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-AdangalView" & sTag & ".xlsx"
        If cF.FileInUse(FilePath) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        MousePointer(1)
        StatusMsg("Exporting Details in the Grid. Please Wait ...")
        Dim exportengine As New Telerik.WinControls.Export.GridViewSpreadExport(grdAdangal)
        ' The tick column is hidden for the export and shown again afterwards, because DoNotExport
        ' leaves hidden columns out.
        grdAdangal.Columns(0).IsVisible = False
        exportengine.ExportVisualSettings = True
        exportengine.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        exportengine.RunExport(FilePath, New Telerik.WinControls.Export.SpreadExportRenderer())
        grdAdangal.Columns(0).IsVisible = True
        MousePointer(0)
        StatusMsg("")
        Msg("Exporting Details in the Grid completed.", False, "", True)
        If cF.FileIsExists(FilePath) Then cF.OpenFile(FilePath) Else Msg("Problem In Exporting !!!", False, "", True)
    End Sub

    Private Sub mnu7Part1_Click(sender As Object, e As EventArgs) Handles mnu7Part1.Click
        ' The arguments are: file name part, sheet title, query, survey number field for the tick
        ' filter, sort order, and captions in field order.
        ExportBMemo("7Part1", "fpuhk fzf;F vz; 7 - gFjp 1",
                    "Select Sl_No, BMemNo, SF_No, ClassName, Ext, A_Tharam, A_Theervai, EncName, Encroach, StExtt + CropExtt AS EncExt from QryBMemo_Det Where StExtt + CropExtt > 0",
                    "SF_No", "Sl_No, Val(SF_No), SF_No, EncNo",
                    "t.vz;, gp-bkBkh vz;, ru;Bt vz;, jd;ik, gug;g[, juk;, jPu;it, Mf;ukzjhuu; bgau;, Mf;ukzk;, Mf;ukzg;gug;g[")
    End Sub

    Private Sub mnuBMemoList_Click(sender As Object, e As EventArgs) Handles mnuBMemoList.Click
        ExportBMemo("BMemoList", "gp-bkBkh gl;oay;",
                    "Select SF_No, ClassName, Ext, A_Tharam, A_Theervai, EncName, Enc_Ext from QryBMemo_Mst",
                    "SF_No", "Val(SF_No), SF_No, EncName",
                    "ru;Bt vz;, jd;ik, gug;g[, juk;, jPu;it, Mf;ukzjhuu; bgau;, Mf;ukzg;gug;g[")
    End Sub

    Private Sub mnuNotice_Click(sender As Object, e As EventArgs) Handles mnuNotice.Click
        ExportBMemo("BMemoNotice", "gp-bkBkh mwptpg;g[",
                    "Select Grp_No, G_No, SF_N, CName, Ext, Theervai, TotalEnc from QryEncName",
                    "SF_N", "Grp_No, G_No, OrdNo",
                    "Bfhg;g[ vz;, bjhFg;g[ vz;, ru;Bt vz;, jd;ik, gug;g[, jPu;it, Mf;ukzjhuu;fs;")
    End Sub

    ''' <summary>
    ''' Writes a B-Memo list of the ticked survey numbers (of all when none is ticked) to
    ''' Exported\&lt;VillCode&gt;\[VillNo-]&lt;Fasli&gt;-&lt;sFile&gt;.xlsx: title, captions, one line per row, with borders.
    ''' </summary>
    Private Sub ExportBMemo(ByVal sFile As String, ByVal sTitle As String, ByVal sSQL As String, ByVal sSFField As String,
                            ByVal sOrder As String, ByVal sCaptions As String)
        Dim lst As List(Of String) = CheckedSFNos()
        ' With ticks, one ? per survey number is added, joined by "and" when the query already has
        ' a Where. For example, two ticks on 7Part1 add " and SF_No IN (?,?)".
        If lst.Count > 0 Then sSQL &= IIf(sSQL.Contains(" Where "), " and ", " Where ") & sSFField & " IN (" & String.Join(",", lst.Select(Function(s) "?")) & ")"
        ' The ticked survey numbers bind to the IN marks in order; with no ticks no value is
        ' passed and every row is exported.
        Dim dt As DataTable = ParamData(sSQL & " Order by " & sOrder, lst.ToArray())
        If dt.Rows.Count = 0 Then
            Msg("No Details found to Export !", False, "", True)
            Exit Sub
        End If
        Dim sFolder As String = cGen.AppPath & "Exported\" & VillCode & "\"
        Dim FilePath As String = sFolder & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-" & sFile & ".xlsx"
        If cF.FileInUse(FilePath) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        ' The output folder is created only after the file has passed the in-use test.
        If Not cF.FolderIsExists(sFolder) Then cF.CreateDirectory(sFolder, False)

        MousePointer(1)
        StatusMsg("Exporting B-Memo Details. Please Wait ...")
        Dim xls As New DevExpress.Spreadsheet.Workbook
        Dim sh As DevExpress.Spreadsheet.Worksheet = xls.Worksheets(0)
        Dim arrCol() As String = sCaptions.Split(","c)
        ' Column letters come from Chr(65 + index), e.g. 7 fields span A to G.
        Dim sLast As String = Chr(65 + dt.Columns.Count - 1)
        ' Row 1 holds the title, row 2 the captions, and the data starts at row 3.
        sh.Range("A1").Value = VillCode & "." & VillNameWithCode & " - " & sTitle
        sh.Range("A1").Font.Bold = True
        sh.Range("A1").Font.Name = "Diamond"
        For iC As Integer = 0 To dt.Columns.Count - 1
            sh.Range(Chr(65 + iC) & "2").Value = Trim(arrCol(iC))
        Next
        ' After the loop iR is one past the last data row, so iR - 1 is the last row written.
        Dim iR As Integer = 3
        For Each dr As DataRow In dt.Rows
            For iC As Integer = 0 To dt.Columns.Count - 1
                sh.Range(Chr(65 + iC) & iR).Value = IIf(IsDBNull(dr(iC)), Nothing, dr(iC))
            Next
            iR += 1
        Next
        ' Captions and the legacy-encoded text columns take the Diamond font; survey numbers stay as they are.
        sh.Range("A2:" & sLast & "2").Font.Name = "Diamond"
        For iC As Integer = 0 To dt.Columns.Count - 1
            If dt.Columns(iC).DataType Is GetType(String) AndAlso dt.Columns(iC).ColumnName <> sSFField AndAlso dt.Columns(iC).ColumnName <> "BMemNo" Then
                sh.Range(Chr(65 + iC) & "3:" & Chr(65 + iC) & (iR - 1)).Font.Name = "Diamond"
            End If
        Next
        ' Borders cover the caption row and every data row, from column A to the last column.
        SetBorder(sh, "A", sLast, 2, iR - 1, True, False, False, False, 10)
        sh.Range("A2:" & sLast & "2").Font.Bold = True
        ' Columns are sized to the captions and data only, so the title in A1 does not widen
        ' column A.
        sh.Range("A2:" & sLast & (iR - 1)).AutoFitColumns()
        xls.SaveDocument(FilePath)
        xls.Dispose()
        MousePointer(0)
        StatusMsg("")
        If cF.FileIsExists(FilePath) Then
            Msg("B-Memo Details Exported Successfully !", True, "", True)
            cF.OpenFile(FilePath)
        Else
            Msg("Problem In Exporting !!!", False, "", True)
        End If
    End Sub

#End Region

End Class
