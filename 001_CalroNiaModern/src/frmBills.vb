' Runs a receipt-entry screen over one village's records. It loads land-holding rows from
' Tbl_10Part2 into grdChitta, memo rows with computed and rounded amounts into grdBMem, and saved
' receipt lines into grdBills. Double-clicking a holding or memo row adds an item to the grdBill
' entry grid. cmdSave validates the receipt and rewrites it as Tbl_Thandal_Det rows, while grdDet
' and grdBills let a saved receipt be reloaded for editing or deleted. txtRecpNo.Tag marks a
' reloaded receipt, and that flag controls both the duplicate-number check and the update of the
' last bill number. Every change ends with btnRefresh.PerformClick, which is the single reload
' path, and Option Compare Text makes the file's string comparisons case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar
Imports lanbeTra
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class frmBills
    ''' <summary>
    ''' Holds a column list and a grid view definition, with row and header heights that default to
    ''' 30.
    ''' </summary>
    Private Class ViewDefinitionInfo
        Public Columns As List(Of String)
        Public ViewDefinition As IGridViewDefinition
        Public RowHeight As Integer = 30
        Public HeaderHeight As Integer = 30
    End Class

    Private columnGroupViewInfo As ViewDefinitionInfo

    ' The grid fonts are created once and shared by every formatted cell.
    Private myFont As Font
    Private fntSum As Font

    ''' <summary>
    ''' Applies the shared soft back colour to the title and bottom panels. It then wires one
    ''' editor-font handler to all five grids, because that event is attached here rather than
    ''' through a Handles clause.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTitle.BackColor = modGen.softBackColor
        pnlBottom.BackColor = modGen.softBackColor

        AddHandler grdChitta.CellEditorInitialized, AddressOf grdChitta_CellEditorInitialized
        AddHandler grdDet.CellEditorInitialized, AddressOf grdChitta_CellEditorInitialized
        AddHandler grdBMem.CellEditorInitialized, AddressOf grdChitta_CellEditorInitialized
        AddHandler grdBill.CellEditorInitialized, AddressOf grdChitta_CellEditorInitialized
        AddHandler grdBills.CellEditorInitialized, AddressOf grdChitta_CellEditorInitialized
    End Sub

    ''' <summary>
    ''' Sizes and shows the form, locks grdChitta and grdBMem, and then fires the refresh button.
    ''' The first load therefore runs the same code as a manual refresh.
    ''' </summary>
    Private Sub frm10Part2_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetWidth(Me, False, False, False)

        Me.Show()

        LockGrid(grdChitta)
        LockGrid(grdBMem)
        btnRefresh.PerformClick()
    End Sub

    Private Sub grdChitta_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdChitta.CellFormatting, grdDet.CellFormatting, grdBMem.CellFormatting, grdBill.CellFormatting, grdBills.CellFormatting
        ' The font is built on the first formatted cell and reused for all later ones.
        If myFont Is Nothing Then myFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        ' These six names must match the list in grdChitta_CellEditorInitialized so that a cell
        ' shows the same font while it is being edited.
        Select Case e.Column.Name.ToLower
            Case "ownername", "ben_name", "encname", "classname", "cname", "encroach"
                e.CellElement.Font = myFont

            Case Else
                ' Telerik recycles cell elements while scrolling, so a cell in another column may
                ' still carry the Diamond font from an earlier name cell. Clearing the local value
                ' removes it.
                e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End Select
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdChitta_CellFormatting gives the name columns.
    ''' </summary>
    Private Sub grdChitta_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        ' Takes the editor element only when the active editor is a BaseInputEditor. With no
        ' editor, or another editor type, the chain yields Nothing and the handler leaves.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        If Array.IndexOf(New String() {"ownername", "ben_name", "encname", "classname", "cname", "encroach"}, e.Column.Name.ToLower) >= 0 Then
            oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Else
            ' One editor serves every column, so the other columns drop the font again.
            oElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Formats the non-data cells of all five grids, including headers, group rows, filter cells
    ''' and summary rows.
    ''' </summary>
    Private Sub grdChitta_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdChitta.ViewCellFormatting, grdDet.ViewCellFormatting, grdBMem.ViewCellFormatting, grdBill.ViewCellFormatting, grdBills.ViewCellFormatting
        If myFont Is Nothing Then myFont = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        If fntSum Is Nothing Then fntSum = New Font(New FontFamily("Segoe UI"), 10, FontStyle.Bold)

        ' Header, group, browse, column-group and filter-combo cells get the same Diamond font as
        ' the name columns.
        If TypeOf e.CellElement Is GridHeaderCellElement Or
            TypeOf e.CellElement Is GridGroupContentCellElement Or
            TypeOf e.CellElement Is GridGroupExpanderCellElement Or
            TypeOf e.CellElement Is GridBrowseCellElement Or
            TypeOf e.CellElement Is GridColumnGroupCellElement Or
            TypeOf e.CellElement Is GridFilterComboBoxCellElement Then
            e.CellElement.Font = myFont
        End If

        ' Summary cells are the total rows added by SetTotal and CalcTotal. They are right-aligned
        ' in bold Segoe UI 10.
        If TypeOf e.CellElement Is GridSummaryCellElement Then
            CType(e.CellElement, LightVisualElement).TextAlignment = ContentAlignment.MiddleRight
            e.CellElement.Font = fntSum
        End If
    End Sub
    ''' <summary>
    ''' Reloads the three grids and then formats them. Conditional_Formatting, FormatCols and
    ''' SetTotal look columns up by name, so they must run after the LoadDet calls.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim sSQL As String = ""

        ' Only rows with Patta_No above zero are listed, in Patta_No order.
        sSQL = "Select Patta_No, PattaNo, OwnerName, NanchaiExt, NanchaiValue, PunchaiExt, PunchaiValue, TotalExt, TotalValue, Roundedd from Tbl_10Part2 Where Patta_No > 0 Order by Patta_No "
        LoadDet(grdChitta, sSQL, "gl;lh tupir, gl;lh vz;, gl;lhjhuu; bgau;, ed;ir gug;g[, ed;ir epytup, g[d;ir gug;g[, g[d;ir epytup, bkhj;j gug;g[, bkhj;j epytup, KGik Bfl;g[", "OwnerName", 150, True, False)

        ' EncExtt adds the two extent sums, TotalValue is 10 + EncExtt*12, and Roundedd rounds
        ' that up to a whole number. For example, 0.3 gives 13.6 and rounds to 14, while 0.25
        ' gives exactly 13 and stays 13. The LEFT JOIN keeps memos that have no receipt, so their
        ' Recp_Amt is empty.
        sSQL = "SELECT Sl_No, BMemNo, SF_No, Ext, ClassName, EncName, Sum(StExtt)+Sum(CropExtt) AS EncExtt, 10+(EncExtt*12) AS TotalValue, IIF(Int(TotalValue)<TotalValue,Int(TotalValue)+1,Int(TotalValue)) AS Roundedd, QryThandal.Recp_Amt FROM QryBMemo_Det LEFT JOIN QryThandal ON QryBMemo_Det.BMemNo = QryThandal.Patta_BMem_No  Group BY Sl_No, BMemNo, BMemo_No, SF_No, Ext, ClassName, EncName, QryThandal.Recp_Amt  Order by Sl_No, BMemo_No"
        LoadDet(grdBMem, sSQL, "t.vz;, gp-bkBkh vz;, ru;Bt vz;, gug;g[, tifghL, Mf;ukzk;, Mf;ukzg;gug;g[, epytup, KGik Bfl;g[, brYj;jpa bjhif ", "EncName", 150, True, False)

        ' Only the current village's lines are shown, newest book, date and receipt first. OrdNo
        ' keeps the item order within one receipt.
        sSQL = "SELECT T_Date, Recp_No, Recp_Date, Patta_BMem_No, Ben_Name, Bill_Amt, Recp_Amt, BookNo FROM Tbl_Thandal_Det Where Tbl_Thandal_Det.VillNo = " & VillNo & " Order by BookNo DESC, T_Date DESC, Recp_Date DESC, Recp_No DESC, OrdNo "
        LoadDet(grdBills, sSQL, "nUrhy; Bjjp, nurPJ vz;, nurPJ Bjjp, gl;lh/gp-bkBkh vz;, brYj;jpatu; bgau;, brYj;j Btz;oa bjhif, brYj;jpa bjhif, g[.vz;", "Ben_Name", 150, True, False)

        Conditional_Formatting()
        FormatCols()
        SetTotal()

        ' The date combo shows TDate and carries TNo as its value. cmdSave stores both, as T_Date
        ' and T_No.
        cDB.SetComboList(CN, cboDate, "Select TDate, TNo from Tbl_Thandal_Mst Order By TDate ASC", "TDate", "TNo", False)

        txtRecpDate.Value = Date.Today

        ' ClearDet may replace today's date with the receipt date remembered from the last save.
        ClearDet()
    End Sub
    ''' <summary>
    ''' Runs only when grdBills has rows. N2 shows 1234.5 as 1,234.50 under a culture that uses
    ''' comma grouping. The casts require T_Date and Recp_Date to have loaded as date columns.
    ''' </summary>
    Private Sub FormatCols()
        If grdBills.Rows.Count > 0 Then
            Dim colBill_Amt As Telerik.WinControls.UI.GridViewDataColumn = grdBills.Columns("Bill_Amt")
            colBill_Amt.FormatString = "{0:N2}"

            Dim colRecp_Amt As Telerik.WinControls.UI.GridViewDataColumn = grdBills.Columns("Recp_Amt")
            colRecp_Amt.FormatString = "{0:N2}"

            Dim colT_Date As Telerik.WinControls.UI.GridViewDataColumn = CType(grdBills.Columns("T_Date"), GridViewDateTimeColumn)
            colT_Date.FormatString = "{0:dd/MM/yyyy}"

            Dim colRecp_Date As Telerik.WinControls.UI.GridViewDataColumn = CType(grdBills.Columns("Recp_Date"), GridViewDateTimeColumn)
            colRecp_Date.FormatString = "{0:dd/MM/yyyy}"
        End If
    End Sub
    ''' <summary>
    ''' Handles the three grids in separate blocks, and each block is skipped when its grid is
    ''' empty. Extents are totalled to three decimals, values to two, and rounded amounts as whole
    ''' numbers.
    ''' </summary>
    Private Sub SetTotal()
        If grdChitta.Rows.Count > 0 Then
            Dim col As Telerik.WinControls.UI.GridViewDataColumn = grdChitta.Columns("NanchaiExt")
            col.FormatString = "{0:0.##0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            col = grdChitta.Columns("PunchaiExt")
            col.FormatString = "{0:0.##0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            col = grdChitta.Columns("TotalExt")
            col.FormatString = "{0:0.##0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            col = grdChitta.Columns("PunchaiValue")
            col.FormatString = "{0:0.#0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            col = grdChitta.Columns("NanchaiValue")
            col.FormatString = "{0:0.#0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            col = grdChitta.Columns("TotalValue")
            col.FormatString = "{0:0.#0}"
            col.TextAlignment = ContentAlignment.MiddleRight

            With grdChitta
                ' Each call adds one summary row, so the row left by the previous refresh is
                ' removed first.
                For i As Integer = 0 To .SummaryRowsBottom.Count - 1
                    .SummaryRowsBottom.RemoveAt(i)
                Next

                Dim summaryRowItem As GridViewSummaryRowItem = New GridViewSummaryRowItem()

                summaryRowItem.Add(New GridViewSummaryItem("NanchaiExt", "  {0:N3}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("PunchaiExt", "  {0:N3}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("TotalExt", "  {0:N3}", GridAggregateFunction.Sum))

                summaryRowItem.Add(New GridViewSummaryItem("PunchaiValue", "  {0:N2}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("NanchaiValue", "  {0:N2}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("TotalValue", "  {0:N2}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("Roundedd", "  {0:N0}", GridAggregateFunction.Sum))

                .SummaryRowsBottom.Add(summaryRowItem)
            End With
        End If

        ' The bills grid totals the billed and received amounts.
        With grdBills
            If .RowCount > 0 Then
                For i As Integer = 0 To .SummaryRowsBottom.Count - 1
                    .SummaryRowsBottom.RemoveAt(i)
                Next

                Dim summaryRowItem As GridViewSummaryRowItem = New GridViewSummaryRowItem()

                summaryRowItem.Add(New GridViewSummaryItem("Bill_Amt", "  {0:N2}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("Recp_Amt", "  {0:N2}", GridAggregateFunction.Sum))

                .SummaryRowsBottom.Add(summaryRowItem)
            End If
        End With

        ' The memo grid totals extent, value, rounded amount and amount already received.
        With grdBMem
            If .RowCount > 0 Then
                Dim col As Telerik.WinControls.UI.GridViewDataColumn = .Columns("EncExtt")
                col.FormatString = "{0:0.##0}"
                col.TextAlignment = ContentAlignment.MiddleRight

                For i As Integer = 0 To .SummaryRowsBottom.Count - 1
                    .SummaryRowsBottom.RemoveAt(i)
                Next

                Dim summaryRowItem As GridViewSummaryRowItem = New GridViewSummaryRowItem()

                summaryRowItem.Add(New GridViewSummaryItem("EncExtt", "  {0:N3}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("TotalValue", "  {0:N2}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("Roundedd", "  {0:N0}", GridAggregateFunction.Sum))
                summaryRowItem.Add(New GridViewSummaryItem("Recp_Amt", "  {0:N0}", GridAggregateFunction.Sum))

                .SummaryRowsBottom.Add(summaryRowItem)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lets the user pick a file whose name contains the village's English name followed by -ARegR
    ''' and whose extension ends in vao. It hands the path to frmWait through its Tag, with task key
    ''' "10part2", and refreshes afterwards so the imported rows appear.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Dim sFile As String = ""
        Dim sDefPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using openFile As New OpenFileDialog

            openFile.CheckFileExists = True
            openFile.CheckPathExists = True

            ' sDefPath is built by concatenation, so this test always passes, and the folder is
            ' set even if it does not exist. The two routines below check that the folder exists
            ' first.
            If sDefPath <> "" Then
                openFile.InitialDirectory = sDefPath
            End If

            openFile.Filter = String.Format("CalroNia Modern A-Register File(s)|*{0}-ARegR*.*vao", VillNameE)
            openFile.Title = "Select DVAO File to Import A-Register - Rural"
            openFile.FileName = ""

            If openFile.ShowDialog = DialogResult.OK Then
                If Trim(openFile.FileName) <> "" Then
                    sFile = Trim(openFile.FileName)

                    If sFile <> "" Then
                        ' The task key and the file must be set before ShowDialog. ShowDialog is
                        ' modal, so the refresh runs only after the wait form closes.
                        With frmWait
                            .sTask = "10part2"

                            .Tag = sFile
                            .ShowDialog()
                        End With

                        btnRefresh.PerformClick()

                    End If
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Uses the same pick-and-hand-off flow as btnExcel, with task key "areg10part2", a filter on
    ''' the vao extension only, and no refresh afterwards.
    ''' </summary>
    Private Sub AReg_Import_10Part2()
        Dim sFile As String = ""
        Dim sDefPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using openFile As New OpenFileDialog

            openFile.CheckFileExists = True
            openFile.CheckPathExists = True

            If sDefPath <> "" Then
                If My.Computer.FileSystem.DirectoryExists(sDefPath) Then
                    openFile.InitialDirectory = sDefPath
                End If
            End If

            openFile.Filter = "CalroNia File(s)|*.*vao"
            openFile.Title = "Select AReg File to Import"
            openFile.FileName = ""

            If openFile.ShowDialog = DialogResult.OK Then
                If Trim(openFile.FileName) <> "" Then
                    sFile = Trim(openFile.FileName)

                    If sFile <> "" Then
                        With frmWait
                            .sTask = "areg10part2"

                            .Tag = sFile
                            .ShowDialog()
                        End With

                    End If
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Uses the same flow with task key "chitta10part2".
    ''' </summary>
    Private Sub Chitta_Import_10Part2()
        Dim sFile As String = ""
        Dim sDefPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using openFile As New OpenFileDialog

            openFile.CheckFileExists = True
            openFile.CheckPathExists = True

            If sDefPath <> "" Then
                If My.Computer.FileSystem.DirectoryExists(sDefPath) Then
                    openFile.InitialDirectory = sDefPath
                End If
            End If

            openFile.Filter = "CalroNia File(s)|*.*vao"
            openFile.Title = "Select Chitta File to Import"
            openFile.FileName = ""

            If openFile.ShowDialog = DialogResult.OK Then
                If Trim(openFile.FileName) <> "" Then
                    sFile = Trim(openFile.FileName)

                    If sFile <> "" Then
                        With frmWait
                            .sTask = "chitta10part2"

                            .Tag = sFile
                            .ShowDialog()
                        End With

                    End If
                End If
            End If
        End Using
    End Sub


    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

    End Sub

    Private Sub grdChitta_Click(sender As Object, e As EventArgs) Handles grdChitta.Click

    End Sub

    ''' <summary>
    ''' Lists in grdDet the receipts whose Patta_BMem_No equals the selected holding's PattaNo. Rows
    ''' with a negative index are not data rows and are skipped.
    ''' </summary>
    Private Sub grdChitta_SelectionChanged(sender As Object, e As EventArgs) Handles grdChitta.SelectionChanged
        If grdChitta.CurrentRow Is Nothing Then Exit Sub
        If grdChitta.CurrentRow.Index < 0 Then Exit Sub

        If grdChitta.ColumnCount > 0 Then
            GetRecpDetBy("Tbl_Thandal_Det.Patta_BMem_No", grdChitta.CurrentRow.Cells("PattaNo").Value)
        End If
    End Sub

    ''' <summary>
    ''' Lists the receipt with the given number.
    ''' </summary>
    Private Sub GetRecpDet(sValue As String)
        GetRecpDetBy("Recp_No", sValue)
    End Sub

    ''' <summary>
    ''' sKeyCol is inserted into the SQL as it stands, and only sValue is quoted, with apostrophes
    ''' doubled, so a'b becomes a''b. Lines saved with VillNo 0 also match. Grouping gives one row
    ''' per receipt with its total, and the delete button is enabled only when at least one row came
    ''' back.
    ''' </summary>
    Private Sub GetRecpDetBy(sKeyCol As String, sValue As String)
        Dim sSQL As String = ""

        sSQL = "Select TDate, Recp_No, Recp_Date, Sum(Recp_Amt) as Recp_Tot from Tbl_Thandal_Mst INNER JOIN Tbl_Thandal_Det ON Tbl_Thandal_Mst.TNo = Tbl_Thandal_Det.T_No Where " & sKeyCol & " = '" & Replace(sValue, "'", "''") & "' and (Tbl_Thandal_Det.VillNo = 0 OR Tbl_Thandal_Det.VillNo = " & VillNo & ") Group by TDate, Recp_No, Recp_Date "
        LoadDet(grdDet, sSQL, "nUrhy; Bjjp, nurPJ vz;, nurPJ Bjjp, nurPJ bjhif", "Recp_Tot", 100, True, True)

        If grdDet.Rows.Count > 0 Then
            ' Both date columns must have loaded as date columns for these casts to succeed.
            Dim coldate As Telerik.WinControls.UI.GridViewDataColumn = CType(grdDet.Columns("TDate"), GridViewDateTimeColumn)
            coldate.FormatString = "{0: dd/MM/yyyy}"

            Dim col1date As Telerik.WinControls.UI.GridViewDataColumn = CType(grdDet.Columns("Recp_Date"), GridViewDateTimeColumn)
            col1date.FormatString = "{0: dd/MM/yyyy}"

            btnDel.Enabled = True
        Else
            btnDel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the first row whose key cell is blank, or adds a row at the end when none is blank.
    ''' With three rows where only the second is blank, lRow becomes 1 and then stops, so 1 is
    ''' returned. With three filled rows, lRow reaches 3, equal to RowCount, so a row is added and 3
    ''' is returned.
    ''' </summary>
    Private Function GetNewRowforBill() As Integer
        Dim lRow As Integer = 0

        With grdBill
            For ctr As Integer = 0 To .RowCount - 1
                If Trim(.Rows(ctr).Cells(0).Value) = "" Then
                    lRow = ctr
                    Exit For
                End If
                lRow += 1
            Next

            If lRow = .RowCount Then .Rows.AddNew()
        End With

        Return lRow
    End Function

    ''' <summary>
    ''' Puts the key in column 0 and the bill amount in column 1 of a free grdBill row. A key
    ''' already present in column 0 is ignored without any message, and the totals are not
    ''' recalculated in that case.
    ''' </summary>
    Private Sub AddtoBill(sender As Object, sPattaBMemNo As String, sOwnerEncName As String, dblAmt As Double)
        Dim grdTemp As RadGridView
        grdTemp = sender

        ' DistinctValues and GetNewRowforBill need at least one row to work with.
        If grdBill.RowCount = 0 Then grdBill.Rows.AddNew()

        If grdBill.Columns(0).DistinctValues.IndexOf(sPattaBMemNo) < 0 Then
            Dim lRow As Integer = GetNewRowforBill()
            'Fill Value
            grdBill.Rows(lRow).Cells(0).Value = sPattaBMemNo
            grdBill.Rows(lRow).Cells(1).Value = dblAmt

            ' The received amount is filled from the bill amount only when that cell is empty or
            ' zero, so an amount already in the reused row stays.
            If Val(grdBill.Rows(lRow).Cells(2).Value) = 0 Then grdBill.Rows(lRow).Cells(2).Value = dblAmt
            grdBill.Refresh()

            ' The payer name is taken from the first item added. Later items keep it, except that
            ' it is overwritten whenever the grid holds exactly one row.
            If Trim(txtRecpName.Text) = "" Then
                txtRecpName.Text = sOwnerEncName
            Else
                If grdBill.RowCount = 1 Then
                    txtRecpName.Text = sOwnerEncName
                End If
            End If

            CalcTotal()
        End If
    End Sub


    Private Sub grdChitta_DoubleClick(sender As Object, e As EventArgs) Handles grdChitta.DoubleClick
    End Sub

    Private Sub grdDet_DoubleClick(sender As Object, e As EventArgs) Handles grdDet.DoubleClick
    End Sub


    ''' <summary>
    ''' Exporting needs Tbl_Adangal rows with G_No above zero, and it stops if the target workbook
    ''' is open elsewhere. Otherwise frmWait runs task "10part2exp".
    ''' </summary>
    Private Sub btn10Part2_Click(sender As Object, e As EventArgs) Handles btn10Part2.Click
        If cDB.RecFound("Select * from Tbl_Adangal Where G_No > 0 ", CN) = False Then
            Msg("No Records Found !" & vbCrLf & vbCrLf & "Please Import Adangal and then continue ...", False, "", True)
            Exit Sub
        End If

        Dim _AppF As clsFileOP = New clsFileOP

        ' For example, with VillNo 3 the file is named 3-<Fasli>-10Part2.xlsx in
        ' Exported\<VillCode>. With VillNo 0 the "3-" prefix is left out.
        Dim sResultFile As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-10Part2.xlsx"
        If _AppF.FileInUse(sResultFile) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        Else
            With frmWait
                .sTask = "10part2exp"
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shades memo rows green when Recp_Amt is above zero. grdBMem_CellDoubleClick uses the same
    ''' condition to refuse such rows. The Reset update repaints rows that are already shown.
    ''' </summary>
    Private Sub Conditional_Formatting()
        Dim cf5 As ConditionalFormattingObject = New ConditionalFormattingObject("Recp_Amt",
          ConditionTypes.Greater, 0, "", True)

        cf5.RowBackColor = Color.LightGreen
        grdBMem.Columns("Recp_Amt").ConditionalFormattingObjectList.Add(cf5)
        grdBMem.TableElement.Update(GridUINotifyAction.Reset)
    End Sub

    Private Sub grdBMem_DoubleClick(sender As Object, e As EventArgs) Handles grdBMem.DoubleClick
    End Sub

    ''' <summary>
    ''' Does the same as the holding grid, but keys on BMemNo.
    ''' </summary>
    Private Sub grdBMem_SelectionChanged(sender As Object, e As EventArgs) Handles grdBMem.SelectionChanged
        If grdBMem.CurrentRow Is Nothing Then Exit Sub

        GetRecpDetBy("Tbl_Thandal_Det.Patta_BMem_No", grdBMem.CurrentRow.Cells("BMemNo").Value)
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each failing check shows a message, focuses the offending control and leaves through Exit
    ''' Function, which returns the default False. Only a run that passes every check reaches Return
    ''' True.
    ''' </summary>
    Private Function SaveValidate() As Boolean
        If cboDate.Items.Count = 0 Then
            TamilMsg("nUrhy; Bjjpia Bju;e;bjLf;ft[k;", MessageBoxButtons.OK, "")
            cboDate.Focus()
            Exit Function
        End If

        If Trim(txtRecpNo.Text) = "" Then
            TamilMsg("nurPJ vz; gjpt[ bra;at[k;", MessageBoxButtons.OK, "")
            txtRecpNo.Focus()
            Exit Function
        ElseIf txtRecpNo.Text <> "" AndAlso Val(txtRecpNo.Text.Trim) = 0 Then
            Msg("Please Enter Only Numeric Values !", False, "", True)
            txtRecpNo.Focus()
            Exit Function
        End If

        With grdBill
            For ctr As Integer = 0 To .RowCount - 1
                ' Only rows with a key need a non-zero received amount. Blank-key rows are
                ' ignored, just as cmdSave skips them.
                If Trim(.Rows(ctr).Cells(0).Value) <> "" Then
                    If Val(.Rows(ctr).Cells(2).Value) = 0 Then
                        .Rows(ctr).Cells(2).IsSelected = True
                        TamilMsg("bjhifia Fwpg;gplt[k;", MessageBoxButtons.OK, "")
                        .Focus()
                        Exit Function
                    End If
                End If
            Next
        End With

        ' The Tag is blank for a new receipt, so the number must be unused in this village or in
        ' VillNo 0. A reloaded receipt keeps its own number and skips this check.
        If Trim(txtRecpNo.Tag) = "" Then
            Dim sSQL As String = "Select * from Tbl_Thandal_Det Where Recp_No = '" & Trim(txtRecpNo.Text) & "' and (VillNo = 0 or VillNo = " & VillNo & ") "
            If cDB.RecFound(sSQL, CN) Then
                TamilMsg("nurPJ vz; Vw;fdBt gjpt[ bra;ag;gl;Ls;sJ ", MessageBoxButtons.OK, "")
                txtRecpNo.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim sSQL As String = ""
        Dim dblAmt As Double = 0
        Dim dblNetAmt As Double = 0
        Dim rst As Boolean = True

        If SaveValidate() = False Then Exit Sub

        ' A save always replaces: every detail row of this village with this receipt number is
        ' deleted first, then the grid is inserted again. This one path serves both new and edited
        ' receipts. If an insert fails, the loop stops, and rows already deleted or inserted are left
        ' as they are.
        sSQL = "Delete from Tbl_Thandal_Det Where Recp_No = '" & Trim(txtRecpNo.Text) & "' and (VillNo = 0 or VillNo = " & VillNo & ") "
        If cDB.ExecuteQuery(sSQL, CN) = False Then Exit Sub

        With grdBill
            For ctr As Integer = 0 To .RowCount - 1
                ' OrdNo is the grid position plus one, so gaps can occur. For example, if rows 0
                ' and 2 are filled, they are saved with OrdNo 1 and 3, and GetDet reloads them in
                ' that order.
                If Trim(.Rows(ctr).Cells(0).Value) = "" Then Continue For

                dblAmt = Val(.Rows(ctr).Cells(1).Value)
                dblNetAmt = Val(.Rows(ctr).Cells(2).Value)

                ' T_No comes from the combo's value and T_Date from its text. GetRecpDetBy joins
                ' on T_No while GetDet joins on T_Date, so both must describe the same collection
                ' date. Every line of the receipt gets the same payer name and bill code.
                sSQL = "Insert into Tbl_Thandal_Det (BookNo, VillNo, T_No, Patta_BMem_No, Ben_Name, BillCode, Recp_No, Recp_Date, Bill_Amt, Recp_Amt, OrdNo, T_Date) Values (" & Val(cboBookNo.Text) & "," & VillNo & "," & cboDate.SelectedValue & ",'" & Replace(Trim(.Rows(ctr).Cells(0).Value), "'", "''") & "','" & cGen.TrimQ(txtRecpName.Text, False, True) &
                    "','" & Replace(Trim(txtBillCode.Text), "'", "''") & "','" & Trim(txtRecpNo.Text) & "'," & cGen.TrimD(txtRecpDate.Text, False, False) & "," & dblAmt & "," & dblNetAmt & "," & (ctr + 1) & "," & cGen.TrimD(cboDate.Text, False, False) & ") "
                If cDB.ExecuteQuery(sSQL, CN) = False Then Exit Sub
            Next
        End With

        ' The number box is editable only when no Tag is set, so Last_BillNo advances only for new
        ' receipts. ClearDet proposes the next number from it.
        If txtRecpNo.ReadOnly = False Then
            cDB.UpdateDB("Update Tbl_Pref Set Last_BillNo = " & Val(txtRecpNo.Text), CN, True)
        End If

        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")

        ' These settings are stored per village and read back by ClearDet to prefill the next
        ' receipt.
        SaveSetting(cGen.AppName, "Abstract_" & VillCode, "IrusalDate", cboDate.Text)
        SaveSetting(cGen.AppName, "Abstract_" & VillCode, "RecpDate", txtRecpDate.Text)
        SaveSetting(cGen.AppName, "Abstract_" & VillCode, "BookNo", cboBookNo.Text.Trim)
        SaveSetting(cGen.AppName, "Abstract_" & VillCode, "BillCode", txtBillCode.Text.Trim)

        btnRefresh.PerformClick()
    End Sub
    ''' <summary>
    ''' Empties the entry grid and the panel controls, then prefills the date, book, next receipt
    ''' number, receipt date and bill code from the last save.
    ''' </summary>
    Private Sub ClearDet()
        ClearGrid(grdBill, 1)

        ClearControls(myPanel)

        Dim sValue As String = ""
        Dim iLoc As Integer = 0

        sValue = GetSetting(cGen.AppName, "Abstract_" & VillCode, "IrusalDate", "")

        ' If the remembered date is no longer in the list, the first date is selected instead.
        iLoc = cboDate.FindStringExact(sValue)
        If iLoc < 0 Then
            If cboDate.Items.Count > 0 Then cboDate.SelectedIndex = 0
        Else
            cboDate.SelectedIndex = iLoc
        End If

        With cboBookNo
            .Items.Clear()
            ' Book numbers are fixed at 1 to 10. The remembered book defaults to "1".
            For i As Integer = 1 To 10
                .Items.Add(i)
            Next

            .SelectedIndex = 0
        End With

        sValue = ""

        sValue = GetSetting(cGen.AppName, "Abstract_" & VillCode, "BookNo", "1")

        iLoc = cboBookNo.FindStringExact(sValue)
        If iLoc < 0 Then
            If cboBookNo.Items.Count > 0 Then cboBookNo.SelectedIndex = 0
        Else
            cboBookNo.SelectedIndex = iLoc
        End If

        Dim sSQL As String = "Select Last_BillNo from tbl_pref where PIDX = 1"
        ' The next number is Last_BillNo + 1, so 57 gives 58. When the stored value is zero or
        ' less, the box keeps what ClearControls left in it.
        Dim BillNo As Integer = cDB.GetValueAt(CN, sSQL, "")
        If BillNo > 0 Then
            txtRecpNo.Text = BillNo + 1
        End If

        txtRecpDate.Text = GetSetting(cGen.AppName, "Abstract_" & VillCode, "RecpDate", Date.Today)

        txtBillCode.Text = GetSetting(cGen.AppName, "Abstract_" & VillCode, "BillCode", "")
    End Sub

    ''' <summary>
    ''' Loads the receipt on grdDet's current row into the entry controls, so grdDet must have a
    ''' current row. The header fields come from the first detail line.
    ''' </summary>
    Private Sub GetDet()
        Dim sSQL As String = ""
        Dim dt As DataTable = Nothing

        sSQL = "SELECT Tbl_Thandal_Mst.*, Tbl_Thandal_Det.* FROM Tbl_Thandal_Mst INNER JOIN Tbl_Thandal_Det ON Tbl_Thandal_Mst.TDate = Tbl_Thandal_Det.T_Date Where Recp_No = '" & Trim(grdDet.Rows(grdDet.CurrentRow.Index).Cells("Recp_No").Value) & "' and (Tbl_Thandal_Det.VillNo = 0 OR Tbl_Thandal_Det.VillNo = " & VillNo & ") Order by OrdNo "
        dt = cDB.FillData(sSQL, CN, True)

        ' The loop writes rows 0 to Count-1, so it relies on ClearGrid leaving at least that many
        ' rows.
        ClearGrid(grdBill, dt.Rows.Count)
        If dt.Rows.Count > 0 Then
            With grdBill
                cboDate.SelectedValue = dt.Rows(0)("TNo")

                txtRecpName.Text = cGen.TrimQ(dt.Rows(0)("Ben_Name"), False, True)

                txtBillCode.Text = cGen.TrimQ(dt.Rows(0)("BillCode"), False, True)

                ' The Tag is set before the Text so that the TextChanged raised by the next line
                ' sees it and makes the box read-only. This marks the receipt as one being edited.
                txtRecpNo.Tag = cGen.TrimQ(dt.Rows(0)("Recp_No"), False, True)
                txtRecpNo.Text = cGen.TrimQ(dt.Rows(0)("Recp_No"), False, True)

                txtRecpDate.Value = dt.Rows(0)("Recp_Date")

                Dim iBook As Integer = cboBookNo.FindStringExact(cGen.TrimQ(dt.Rows(0)("BookNo"), False, True))
                If iBook >= 0 Then cboBookNo.SelectedIndex = iBook

                For i As Integer = 0 To dt.Rows.Count - 1
                    .Rows(i).Cells(0).Value = Trim(dt.Rows(i)("Patta_BMem_No"))
                    .Rows(i).Cells(1).Value = Val(dt.Rows(i)("Bill_Amt"))
                    .Rows(i).Cells(2).Value = Val(dt.Rows(i)("Recp_Amt"))
                Next
            End With
        End If

    End Sub

    Private Sub btnNameKeys_Click(sender As Object, e As EventArgs) Handles btnNameKeys.Click
        GetKeyValue(txtRecpName)
    End Sub
    ''' <summary>
    ''' Clears the top and bottom summary rows, then adds one bottom row summing colDemand and
    ''' colAmt as whole numbers.
    ''' </summary>
    Private Sub CalcTotal()
        With grdBill
            Dim iCount As Integer = 0
            For iCount = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(iCount)
            Next

            For iCount = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(iCount)
            Next

            Dim summaryRowItem As GridViewSummaryRowItem = New GridViewSummaryRowItem()

            summaryRowItem.Add(New GridViewSummaryItem("colDemand", "  {0:N0}", GridAggregateFunction.Sum))
            summaryRowItem.Add(New GridViewSummaryItem("colAmt", "  {0:N0}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(summaryRowItem)
        End With
    End Sub
    Private Sub grdBill_Click(sender As Object, e As EventArgs) Handles grdBill.Click

    End Sub

    Private Sub grdBill_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles grdBill.CellEndEdit
        ' Totals are recalculated only after an edit in the last column.
        If e.ColumnIndex = grdBill.Columns.Count - 1 Then
            CalcTotal()
        End If
    End Sub

    Private Sub grdBill_CurrentCellChanged(sender As Object, e As CurrentCellChangedEventArgs) Handles grdBill.CurrentCellChanged

    End Sub

    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click
    End Sub


    Private Sub grdDet_RowsChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles grdDet.RowsChanged
    End Sub

    ''' <summary>
    ''' The delete button follows whether the clicked row has a receipt number in cell 1, which is
    ''' Recp_No in grdDet's query order.
    ''' </summary>
    Private Sub grdDet_CellClick(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellClick
        If e.RowIndex < 0 Then Exit Sub

        Dim sNewQty As String = ""

        sNewQty = cGen.TrimQ(grdDet.CurrentRow.Cells(1).Value, False, True)

        btnDel.Enabled = If(sNewQty <> "", True, False)
    End Sub

    ''' <summary>
    ''' Removes the receipt in the current grdDet row after confirmation. No is the default button.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If grdDet.CurrentRow.Index < 0 Then Exit Sub

        Dim sRecpNo As String = ""
        Dim sSQL As String = ""

        sRecpNo = cGen.TrimQ(grdDet.CurrentRow.Cells(1).Value, False, True)

        If MsgBox("Are you sure to Delete ?" & vbCrLf & "Bill No - " & sRecpNo, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, cGen.AppName) = vbNo Then Exit Sub

        ' Every detail row of this village with this receipt number is removed, whichever item it
        ' belongs to.
        sSQL = "Delete from Tbl_Thandal_Det Where Recp_No = '" & sRecpNo & "' and (VillNo = 0 or VillNo = " & VillNo & ") "

        If cDB.ExecuteQuery(sSQL, CN) = False Then Exit Sub

        Msg("Bill No - '" & sRecpNo & "' Deleted Successfully !", False, "", True)
        btnRefresh.PerformClick()

    End Sub

    Private Sub txtRecpNo_TextChanged(sender As Object, e As EventArgs) Handles txtRecpNo.TextChanged
        ' Strips every non-digit, so pasted text such as 12-A4 becomes 124. Setting Text raises
        ' this event again, but the second pass changes nothing.
        Dim regexNumeric As New System.Text.RegularExpressions.Regex("[^\d]")
        txtRecpNo.Text = regexNumeric.Replace(txtRecpNo.Text, "")

        ' The box is locked while a reloaded receipt is shown. cmdSave reads this flag to decide
        ' whether to advance Last_BillNo.
        txtRecpNo.ReadOnly = If(Trim(txtRecpNo.Tag) <> "", True, False)
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ClearDet()
    End Sub


    ''' <summary>
    ''' Adds the selected holding's PattaNo, owner name and rounded amount to the bill. The values
    ''' are read from SelectedRows(0), not from e.Row.
    ''' </summary>
    Private Sub grdChitta_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdChitta.CellDoubleClick
        Dim lRow As Integer = e.Row.Index
        If lRow < 0 Then Exit Sub

        If lRow >= 0 Then
            AddtoBill(grdChitta, Trim(grdChitta.SelectedRows(0).Cells("PattaNo").Value), Trim(grdChitta.SelectedRows(0).Cells("OwnerName").Value), CDbl(Trim(grdChitta.SelectedRows(0).Cells("Roundedd").Value)))
        Else
            Exit Sub
        End If
    End Sub

    Private Sub grdDet_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellDoubleClick
        GetDet()
    End Sub

    Private Sub grdBMem_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdBMem.CellDoubleClick
        Dim lRow As Integer = e.RowIndex
        If lRow < 0 Then Exit Sub

        ' A memo without a serial number cannot be billed.
        If Val(grdBMem.SelectedRows(0).Cells("Sl_No").Value.ToString) = 0 Then
            Msg("'B-Memo' number has not been generated hence it cannot be Added !", False, "", True)
            Exit Sub
        End If

        ' A memo that already has a received amount, which is shown as a green row, cannot be
        ' billed again.
        If Val(grdBMem.SelectedRows(0).Cells("Recp_Amt").Value.ToString) <> 0 Then
            TamilMsg("Vw;fdBt brYj;jg;gl;Ltpl;lJ ", MessageBoxButtons.OK, "")
            grdBMem.Focus()
            Exit Sub

        End If

        AddtoBill(grdBMem, Trim(grdBMem.SelectedRows(0).Cells("BMemNo").Value), Trim(grdBMem.SelectedRows(0).Cells("EncName").Value), CDbl(grdBMem.SelectedRows(0).Cells("Roundedd").Value))
    End Sub

    Private Sub grdBills_Click(sender As Object, e As EventArgs) Handles grdBills.Click

    End Sub

    Private Sub grdBills_SelectionChanged(sender As Object, e As EventArgs) Handles grdBills.SelectionChanged

    End Sub

    ''' <summary>
    ''' GetRecpDet must run first, because it loads grdDet, and GetDet then reads grdDet's current
    ''' row.
    ''' </summary>
    Private Sub grdBills_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles grdBills.CellDoubleClick
        If e.Row Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        GetRecpDet(e.Row.Cells("Recp_No").Value)
        GetDet()

    End Sub

    Private Sub pgDet_Click(sender As Object, e As EventArgs) Handles pgDet.Click

    End Sub

    Private Sub pgDet_TabIndexChanged(sender As Object, e As EventArgs) Handles pgDet.TabIndexChanged

    End Sub

    ''' <summary>
    ''' When blnLicensed is False, Ctrl+C or Ctrl+X clears any text on the clipboard.
    ''' </summary>
    Private Sub grdChitta_KeyDown(sender As Object, e As KeyEventArgs) Handles grdChitta.KeyDown
        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same clipboard rule to the memo grid.
    ''' </summary>
    Private Sub grdBMem_KeyDown(sender As Object, e As KeyEventArgs) Handles grdBMem.KeyDown
        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                End If
            End If
        End If
    End Sub
    Private Sub grdBMem_Click(sender As Object, e As EventArgs) Handles grdBMem.Click

    End Sub

    Private Sub myPanel_Paint(sender As Object, e As PaintEventArgs) Handles myPanel.Paint

    End Sub

    Private Sub pnlBottom_Paint(sender As Object, e As PaintEventArgs) Handles pnlBottom.Paint

    End Sub

    ''' <summary>
    ''' Digits and control keys such as Backspace pass. Pasted text is filtered by TextChanged
    ''' instead.
    ''' </summary>
    Private Sub txtRecpNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRecpNo.KeyPress
        ' Allow digits and control characters
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
