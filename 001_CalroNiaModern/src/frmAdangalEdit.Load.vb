' Sets up and runs the edit form for one entry. InitData fills the lookup combos and grid columns
' from the database through cDB.SetComboList. The Load handler then restores the village name and
' the saved land type and class, loads the order grid and details, and sets the first focus. The
' shared flag blnAdangalSaved becomes true when loading ends and false when rows are reordered;
' cmdExit reads it to decide whether to ask about saving. Because of Option Compare Text, string
' tests such as Me.Tag = "E" ignore case.
Option Compare Text
Imports Microsoft.VisualBasic.FileIO
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports DotNetBarX = DevComponents.DotNetBar
Imports EditorsX = DevComponents.Editors

Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    Public blnShortcut As Boolean = False
    Public iColBogam As Integer = 0
    Public iColMon As Integer = 1
    Public iColCrop As Integer = 2
    Public iColExt As Integer = 3
    ''' <summary>
    ''' Land-type index that InitData selects when cboLType has items; it starts at the first item.
    ''' </summary>
    Public iCboIdx As Integer = 0
    ''' <summary>
    ''' Set only by cmdExit's Yes answer, just before Save is clicked, so it is already true while
    ''' the Save handler runs.
    ''' </summary>
    Dim blnExit As Boolean = False
    Public Sub New()
        InitializeComponent()
        panelLeft.BackColor = softBackColor
        pnlRight.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
        pnlOrd.BackColor = softBackColor
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        If blnAdangalSaved Then
            Me.Close()
        Else
            ' Asks only when blnAdangalSaved is false, that is, after a reorder or any other
            ' change that clears it; a saved form closes at once.
            Dim iSvChanges As Integer = MsgBox("Do you want to Save Changes ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, cGen.AppName)
            If iSvChanges = MsgBoxResult.No Then
                Me.Close()
            ElseIf iSvChanges = MsgBoxResult.Yes Then
                blnExit = True
                cmdSave.PerformClick()
            ElseIf iSvChanges = MsgBoxResult.Cancel Then
                ' Cancel keeps the form open and returns focus to whichever input area is enabled,
                ' the SF number first and the crops grid second.
                If fraPanel.Enabled And txtSFNo.Enabled Then
                    txtSFNo.Focus()
                Else
                    If panelRight.Enabled And grdCrops.Enabled Then
                        grdCrops.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmAdangalEdit_FormClosed(sender As Object, e As Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmAdangalEdit_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks only for user-initiated closes while cmdNew is visible, so a close through
        ' cmdExit's No or saved path can still meet this second prompt.
        If cmdNew.Visible And e.CloseReason = CloseReason.UserClosing Then
            Dim intRes As MsgBoxResult = MsgBox("Are you sure to Exit ?", vbQuestion + vbYesNo, cGen.AppName)
            If intRes = vbNo Then
                e.Cancel = True
                txtSFNo.Focus()
            End If
        End If
    End Sub
    Private Sub frmAdangal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so that Enter moves to the next field.
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.F4 Or (e.KeyCode = Keys.S And e.Control) Then
            If cmdSave.Enabled And cmdSave.Visible Then
                cmdSave.Focus()
                cmdSave.PerformClick()
            End If
        ElseIf e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.N And e.Control) Then
            cmdNew.PerformClick()
        ElseIf e.KeyCode = Keys.F8 Or e.KeyCode = Keys.Delete Then
            If btnDel.Visible Then
                btnDel.PerformClick()
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            ' Makes the first cell of the crops grid current; the column is still set when the
            ' grid has no rows.
            If grdCrops.RowCount > 0 Then
                grdCrops.Rows(0).IsCurrent = True
            End If
            grdCrops.Columns(0).IsCurrent = True
            grdCrops.Focus()
        End If
    End Sub
    Private Sub Rows_CollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        ' Only Move actions renumber, so adding or removing rows leaves the order numbers
        ' unchanged.
        If grdOrder.Rows.Count = 0 Then Exit Sub
        If e.Action = NotifyCollectionChangedAction.Move Then
            OrderNames()
        End If
    End Sub
    Private Sub OrderNames()
        ' Numbers rows from 1 in their current order, e.g. three rows become 1, 2, 3, and marks
        ' the entry unsaved.
        For i As Integer = 0 To grdOrder.Rows.Count - 1
            grdOrder.Rows(i).Cells("colOrdNo").Value = i + 1
        Next
        blnAdangalSaved = False
    End Sub
    Private Sub MoveRow(ByVal moveUp As Boolean)
        Dim row As GridViewRowInfo = grdOrder.CurrentRow
        If row Is Nothing Then
            Return
        End If
        ' Finds the neighbour to swap with; rowIndex is out of range at either end, so the first
        ' row cannot go up and the last cannot go down.
        Dim rowIndex As Integer = If(moveUp, row.Index - 1, row.Index + 1)
        If rowIndex < 0 OrElse rowIndex >= grdOrder.RowCount Then
            Return
        End If
        ' Moves the neighbour into the current row's slot, which puts the current row at rowIndex.
        ' For example, with the current row at 2 and moveUp true, row 1 goes to 2. The resulting
        ' Move notification reaches Rows_CollectionChanged, which renumbers the rows.
        grdOrder.Rows.Move(rowIndex, row.Index)
        grdOrder.CurrentRow = grdOrder.Rows(rowIndex)
        blnAdangalSaved = False
    End Sub
    Private Sub frmAdangalEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        With cboVillName
            ' Lists the bare village name, plus "name - 1" and "name - 2" when VillNo is above 0,
            ' then selects item VillNo. For example, VillNo 2 gives three items with "name - 2"
            ' selected, and VillNo 0 gives one item.
            .Items.Clear()
            .Items.Add(VillNameT)
            'VillNameT With Villno
            If VillNo > 0 Then
                For i As Integer = 1 To 2
                    .Items.Add(VillNameT & " - " & i)
                Next
            End If
            .SelectedIndex = VillNo
        End With
        ' Column 0 stays editable; every later order column is read-only.
        For i As Integer = 1 To grdOrder.Columns.Count - 1
            grdOrder.Columns(i).ReadOnly = True
        Next
        ' Restores the land type saved under this village's settings key. The default is the first
        ' item, or -1 when the list is empty; Val turns the stored text into an index.
        cboLType.SelectedIndex = Val(GetSetting(cGen.AppName, "Adangal_" & VillCode, "LandType", If(cboLType.Items.Count > 0, 0, -1)))
        If cboClass.Enabled Then
            cboClass.SelectedIndex = Val(GetSetting(cGen.AppName, "Adangal_" & VillCode, "Class", -1))
        End If
        LoadOrderDet(0, "t.vz;, ru;Bt vz;, tifghL, jd;ik")
        GetDet(False)
        ' Delete (and F8) serve an entry opened for editing.
        btnDel.Visible = (Me.Tag = "E")

        ' The handler is attached only after the order grid and details are loaded, so their rows
        ' do not trigger renumbering.
        AddHandler grdOrder.Rows.CollectionChanged, AddressOf Rows_CollectionChanged
        ' Lets pending messages run before focus is set.
        DoEvents()
        If fraPanel.Enabled Then
            txtSFNo.Focus()
        Else
            If grdCrops.RowCount > 0 Then
                grdCrops.Rows(0).IsCurrent = True
            End If
            grdCrops.Columns(0).IsCurrent = True
            grdCrops.Focus()
        End If
        ' Set last, so that changes made while loading do not count as unsaved edits.
        blnAdangalSaved = True
    End Sub

    Public Sub InitData()
        ' Each combo is bound with a display field and a value field from its lookup table, in
        ' table order.
        cDB.SetComboList(CN, cboClass, "Select ClassName, Class_ID from Tbl_Class Order by Class_ID", "ClassName", "Class_ID", False)
        cDB.SetComboList(CN, cboLType, "Select * from Tbl_LType Order by LIdx", "LTName", "LIdx", False)
        cDB.SetComboList(CN, cboUOM, "Select * from Tbl_UOM Order by uIdx", "UName", "uIdx", False)
        cDB.SetComboList(CN, cboStruct, "Select * from Tbl_Struct Order by sIdx", "StName", "sIdx", False)
        cDB.SetComboList(CN, cboSource, "Select * from Tbl_Source Order by Source_ID", "SourceName", "Source_ID", False)
        With cboAgri
            .Items.Clear()
            .Items.Add("ny;iy")
            .Items.Add("cs;sJ")
            .SelectedIndex = 0
        End With
        ' Guarded because setting an index on an empty combo would fail; cboStruct is set only
        ' when cboUOM also has items.
        If cboLType.Items.Count > 0 Then
            cboLType.SelectedIndex = iCboIdx
        End If
        If cboUOM.Items.Count > 0 Then
            cboUOM.SelectedIndex = 0
            If cboStruct.Items.Count > 0 Then
                cboStruct.SelectedIndex = 0
            End If
        End If
        SetMem()
        GetCrops()
        GetStruct()
        ' Leaves the form in the saved state after filling, with the SF number focused.
        blnAdangalSaved = True
        txtSFNo.Focus()
    End Sub
    Private Sub GetStruct()
        Dim colStruct As GridViewComboBoxColumn = Me.grdStruct.Columns("colStruct")
        ' The structure column is filled only if the grid has a column named colStruct.
        If colStruct IsNot Nothing Then
            cDB.SetComboList(CN, CType(colStruct, GridViewComboBoxColumn), "Select * from Tbl_Struct Order by SIdX ASC", "StName", "SIdx", False)
        End If
        With grdStruct
            .Columns(0).HeaderText = "fpzW gk;g[brl; tptuA;fs;"
            .Columns(1).HeaderText = "gug;g["
        End With
    End Sub
    Private Sub grdMem_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdMem.CellFormatting, grdStruct.CellFormatting, grdStruct.CellFormatting
        ' Applies the Diamond font, size 9, to every cell these grids format, making a new Font on
        ' each call.
        Dim fNewFont As New System.Drawing.Font(New System.Drawing.FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)
        e.CellElement.Font = fNewFont
    End Sub
    Private Sub grdMem_CommandCellClick(sender As Object, e As EventArgs) Handles grdMem.CommandCellClick
        With grdMem
            ' Column 1 fetches a key into column 0 of the same row. Column 2 opens frmEncDet, but
            ' only once column 0 holds a value; otherwise it selects that cell instead.
            If .CurrentRow.Index < 0 Then Exit Sub
            If .CurrentColumn.Index = 1 Then 'Encumbrance Key
                GetKeyValue(grdMem, .CurrentRow.Index, 0)
            ElseIf .CurrentColumn.Index = 2 Then 'Encumbrance Details
                If .CurrentRow.Cells(0).Value = "" Then
                    .CurrentRow.Cells(0).IsSelected = True
                    Exit Sub
                End If
                frmEncDet.ShowDialog()
            End If
        End With
    End Sub
    Private Sub grdMem_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdMem.ViewCellFormatting, grdStruct.ViewCellFormatting
        Dim fNewFont As New System.Drawing.Font(New System.Drawing.FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)
        ' Only header cells get the font here; data cells get it from grdMem_CellFormatting.
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = fNewFont
        End If
    End Sub
    Private Sub SetMem()
        With grdMem
            ' Adds 99 hidden columns, col3 to col101. Writing I + 1 as the index assumes the grid
            ' already holds three columns, so that "col3" lands at index 3.
            For I As Integer = 2 To 100
                .Columns.Add("col" & (I + 1))
                .Columns(I + 1).IsVisible = False
            Next
        End With
    End Sub

    Private Sub grdCrops_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdCrops.CellEndEdit
        If e.RowIndex < 0 Then Exit Sub
        ' Totals are recalculated only after the last column is edited.
        If e.ColumnIndex = grdCrops.Columns.Count - 1 Then
            CalcTotal()
        End If
    End Sub

    Private Sub grdStruct_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdStruct.CellEndEdit
        If e.ColumnIndex = grdStruct.Columns.Count - 1 Then
            CalcSTotal()
        End If
    End Sub

    Private Sub grdCrops_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.CellFormatting
        Dim fNewFont As New System.Drawing.Font(New System.Drawing.FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)
        ' Only columns 2 and 3 of the crops grid use the Diamond font; CellEditorInitialized
        ' matches this for the editor.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            e.CellElement.Font = fNewFont
        End If
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdMem_CellFormatting and grdCrops_CellFormatting give their columns.
    ''' </summary>
    Private Sub grdCrops_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles grdCrops.CellEditorInitialized, grdStruct.CellEditorInitialized
        ' The cast chain yields Nothing when the active editor is not a BaseInputEditor, and the
        ' handler then does nothing.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        ' Every structure column gets the font, but only columns 2 and 3 of the crops grid do.
        If sender Is grdStruct Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Else
            ' One editor serves every column, so the other columns drop the font again.
            oElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
    Private Sub grdCrops_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.ViewCellFormatting
        Dim fNewFont As New System.Drawing.Font(New System.Drawing.FontFamily("Diamond"), 9, System.Drawing.FontStyle.Regular)
        ' Header cells of the crops grid use the Diamond font in every column.
        If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement Then
            e.CellElement.Font = fNewFont
        End If

    End Sub
    Private Sub GetCrops()
        Dim comboboxRef As GridViewComboBoxColumn = Nothing
        comboboxRef = CType(Me.grdCrops.Columns("colCrops"), GridViewComboBoxColumn)
        If comboboxRef IsNot Nothing Then
            ' The crop list is limited to CropID below 200 and ordered by CropOrd.
            cDB.SetComboList(CN, CType(comboboxRef, GridViewComboBoxColumn), "Select * from Tbl_Crop Where CropID < 200 Order by CropOrd ASC", "CropName", "CropId", False)
        End If

        comboboxRef = Nothing
        comboboxRef = CType(Me.grdCrops.Columns("colSrc"), GridViewComboBoxColumn)
        If comboboxRef IsNot Nothing Then
            cDB.SetComboList(CN, CType(comboboxRef, GridViewComboBoxColumn), "Select * from Tbl_Irr Order by IrrID ASC", "IrrName", "IrrId", False)
        End If
        comboboxRef = Nothing
        ' Sets the headers of all six crop columns, so the grid must have at least six; headers 2
        ' and 3 match the columns drawn in the Diamond font.
        With grdCrops
            .Columns(0).HeaderText = "Bghfk;"
            .Columns(1).HeaderText = "rh.khjk;"
            .Columns(2).HeaderText = "eP.gh"
            .Columns(3).HeaderText = "gapu;fs;"
            .Columns(4).HeaderText = "gug;g["
            .Columns(5).HeaderText = "m.khjk;"
        End With
    End Sub
End Class
