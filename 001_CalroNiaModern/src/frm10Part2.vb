' Shows the Tbl_10Part2 rows in grdChitta, right-aligned and with a bottom row of column sums, and
' starts import and export jobs through frmWait. Each job is picked by setting frmWait.sTask, with
' a chosen file path in its Tag, and then calling ShowDialog, which blocks until the wait form
' closes. After an import the Refresh button is clicked again, so the grid reloads and SetTotal
' rebuilds the formats and sums. Several name columns are drawn in the Diamond font, both in
' display cells and in the cell editor. Option Compare Text makes plain string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Telerik.WinControls.UI

Public Class frm10Part2
    Private Class ViewDefinitionInfo
        Public Columns As List(Of String)
        Public ViewDefinition As IGridViewDefinition

        Public RowHeight As Integer = 30
        Public HeaderHeight As Integer = 30
    End Class

    Private columnGroupViewInfo As ViewDefinitionInfo

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        pnlTitle.BackColor = modGen.softBackColor

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frm10Part2_Load(sender As Object, e As EventArgs) Handles Me.Load
        modGen.SetWidth(Me, False)
        ' The form is shown before the grid is locked and loaded, so the user sees it while the
        ' first query runs.
        Me.Show()
        modGen.LockGrid(grdChitta)
        ' The first load uses the same path as a user click on Refresh, so the query and totals
        ' are set up in one place.
        btnRefresh.PerformClick()
    End Sub
    Private Sub grdChitta_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdChitta.CellFormatting

        ' Static keeps one Font for every call of this handler instead of building a new one for
        ' each cell.
        Static fntChitta As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Select Case e.Column.Name.ToLower
            Case "ownername", "ben_name", "encname", "classname", "cname", "encroach"
                e.CellElement.Font = fntChitta
            Case Else
                ' The grid reuses cell elements as it scrolls, so a cell that last showed a name
                ' column would keep the Diamond font unless its local font value is cleared here.
                e.CellElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)

        End Select
    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdChitta_CellFormatting gives the name columns.
    ''' </summary>
    Private Sub grdChitta_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles grdChitta.CellEditorInitialized
        ' The chained TryCast and ?. give Nothing when there is no active editor or when it is not
        ' a BaseInputEditor, and that case simply returns.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        ' Array.IndexOf uses exact, case-sensitive matching that Option Compare Text does not
        ' change, so the column name is lowered to match this all-lowercase list.
        If Array.IndexOf(New String() {"ownername", "ben_name", "encname", "classname", "cname", "encroach"}, e.Column.Name.ToLower) >= 0 Then
            oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Else
            ' One editor serves every column, so the other columns drop the font again.
            oElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
    Private Sub grdChitta_ViewCellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdChitta.ViewCellFormatting
        Static tempFont As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Static tempFont1 As New Font(New FontFamily("Segoe UI"), 10, FontStyle.Bold)
        ' Header, group, browse, column-group and filter-combo cells all get the Diamond font. Or
        ' evaluates every TypeOf test, but the result is the same as OrElse.
        If TypeOf e.CellElement Is GridHeaderCellElement _
            Or TypeOf e.CellElement Is GridGroupContentCellElement _
            Or TypeOf e.CellElement Is GridGroupExpanderCellElement _
            Or TypeOf e.CellElement Is GridBrowseCellElement _
            Or TypeOf e.CellElement Is GridColumnGroupCellElement _
            Or TypeOf e.CellElement Is GridFilterComboBoxCellElement Then
            e.CellElement.Font = tempFont
        End If

        ' Summary cells are right-aligned and bold so the totals line up under the numeric columns
        ' that SetTotal right-aligns.
        If TypeOf e.CellElement Is GridSummaryCellElement Then
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextAlignment = ContentAlignment.MiddleRight
            e.CellElement.Font = tempFont1
        End If

    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim sSql As String
        ' Only rows with Patta_No above zero are listed, ordered by Patta_No, and the ten selected
        ' fields are the columns that SetTotal and the font rules look up by name.
        sSql = "Select Patta_No, PattaNo, OwnerName, NanchaiExt, NanchaiValue, PunchaiExt, PunchaiValue, TotalExt, TotalValue, Roundedd from Tbl_10Part2 Where Patta_No > 0 Order by Patta_No "

        ' The caption string has ten comma-separated entries, one for each selected field in
        ' order, so adding or removing a field means editing both lists together.
        modGen.LoadDet(grdChitta, sSql, "gl;lh tupir, gl;lh vz;, gl;lhjhuu; bgau;, ed;ir gug;g[, ed;ir epytup, g[d;ir gug;g[, g[d;ir epytup, bkhj;j gug;g[, bkhj;j epytup, KGik Bfl;g[", "OwnerName", 150, True)
        ' SetTotal runs after LoadDet because it looks up the grid columns by name.
        SetTotal()
    End Sub
    Private Sub SetTotal()
        ' With no rows, no formats are applied and any summary rows already present stay as they
        ' were.
        If grdChitta.Rows.Count > 0 Then
            Dim newCol1 As GridViewDataColumn = CType(grdChitta.Columns("NanchaiExt"), GridViewDataColumn)
            ' In "0.##0" the rightmost 0 forces three decimals. For example, 12.5 shows as 12.500
            ' and 1.23456 shows as 1.235.
            newCol1.FormatString = "{0:0.##0}"
            newCol1.TextAlignment = ContentAlignment.MiddleRight
            Dim newCol2 As GridViewDataColumn = CType(grdChitta.Columns("PunchaiExt"), GridViewDataColumn)
            newCol2.FormatString = "{0:0.##0}"
            newCol2.TextAlignment = ContentAlignment.MiddleRight
            Dim newCol3 As GridViewDataColumn = CType(grdChitta.Columns("TotalExt"), GridViewDataColumn)
            newCol3.FormatString = "{0:0.##0}"
            newCol3.TextAlignment = ContentAlignment.MiddleRight

            Dim newCol4 As GridViewDataColumn = CType(grdChitta.Columns("PunchaiValue"), GridViewDataColumn)
            ' "0.#0" always shows two decimals. For example, 12.5 shows as 12.50.
            newCol4.FormatString = "{0:0.#0}"
            newCol4.TextAlignment = ContentAlignment.MiddleRight
            Dim newCol5 As GridViewDataColumn = CType(grdChitta.Columns("NanchaiValue"), GridViewDataColumn)
            newCol5.FormatString = "{0:0.#0}"
            newCol5.TextAlignment = ContentAlignment.MiddleRight
            Dim newCol6 As GridViewDataColumn = CType(grdChitta.Columns("TotalValue"), GridViewDataColumn)
            newCol6.FormatString = "{0:0.#0}"
            newCol6.TextAlignment = ContentAlignment.MiddleRight

            With grdChitta
                For X As Integer = 0 To .SummaryRowsBottom.Count - 1
                    .SummaryRowsBottom.RemoveAt(X)
                Next X

                ' A new summary row is built on each call, and it sums the extents to three
                ' decimals, the values to two and Roundedd to none.
                Dim sumrow As New GridViewSummaryRowItem()

                ' N3 adds group separators as well as decimals. Under a culture that groups with
                ' commas, a sum of 1234.5 shows as 1,234.500.
                sumrow.Add(New GridViewSummaryItem("NanchaiExt", "  {0:N3}", GridAggregateFunction.Sum))
                sumrow.Add(New GridViewSummaryItem("PunchaiExt", "  {0:N3}", GridAggregateFunction.Sum))
                sumrow.Add(New GridViewSummaryItem("TotalExt", "  {0:N3}", GridAggregateFunction.Sum))

                sumrow.Add(New GridViewSummaryItem("PunchaiValue", "  {0:N2}", GridAggregateFunction.Sum))
                sumrow.Add(New GridViewSummaryItem("NanchaiValue", "  {0:N2}", GridAggregateFunction.Sum))
                sumrow.Add(New GridViewSummaryItem("TotalValue", "  {0:N2}", GridAggregateFunction.Sum))
                sumrow.Add(New GridViewSummaryItem("Roundedd", "  {0:N0}", GridAggregateFunction.Sum))

                .SummaryRowsBottom.Add(sumrow)

            End With
        End If
    End Sub
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Dim sPath As String = ""
        Dim sFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using dlgOpen As New OpenFileDialog()
            With dlgOpen
                .CheckFileExists = True
                .CheckPathExists = True
                If sFolder <> "" Then
                    .InitialDirectory = sFolder
                End If
                ' The filter only lists files whose names contain the current VillNameE followed
                ' by "-ARegR" and that end in "vao".
                .Filter = String.Format("CalroNia Modern A-Register File(s)|*{0}-ARegR*.*vao", VillNameE)
                .Title = "Select DVAO File to Import A-Register - Rural"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Trim(.FileName) <> "" Then
                        sPath = Trim(.FileName)
                        If sPath <> "" Then

                            ' frmWait is used through its default form instance. sTask selects the
                            ' job and Tag carries the chosen path, and both are set before
                            ' ShowDialog, which returns only when the job's form closes.
                            With frmWait
                                .sTask = "10part2"
                                .Tag = sPath
                                .ShowDialog()
                            End With

                            ' Reloading after the modal wait returns lets the grid and totals show
                            ' the newly imported rows.
                            btnRefresh.PerformClick()
                        End If
                    End If
                End If
            End With
        End Using
    End Sub
    Private Sub AReg_Import_10Part2()
        Dim sPath As String = ""
        Dim sFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using dlgOpen As New OpenFileDialog()
            With dlgOpen
                .CheckFileExists = True
                .CheckPathExists = True
                If sFolder <> "" AndAlso My.Computer.FileSystem.DirectoryExists(sFolder) = True Then
                    .InitialDirectory = sFolder
                End If
                .Filter = "CalroNia File(s)|*.*vao"
                .Title = "Select AReg File to Import"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Trim(.FileName) <> "" Then
                        sPath = Trim(.FileName)
                        If sPath <> "" Then

                            With frmWait
                                .sTask = "areg10part2"
                                .Tag = sPath
                                .ShowDialog()
                            End With

                        End If
                    End If
                End If
            End With
        End Using
    End Sub
    Private Sub Chitta_Import_10Part2()
        Dim sPath As String = ""
        Dim sFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using dlgOpen As New OpenFileDialog()
            With dlgOpen
                .CheckFileExists = True
                .CheckPathExists = True
                If sFolder <> "" AndAlso My.Computer.FileSystem.DirectoryExists(sFolder) = True Then
                    .InitialDirectory = sFolder
                End If
                .Filter = "CalroNia File(s)|*.*vao"
                .Title = "Select Chitta File to Import"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Trim(.FileName) <> "" Then
                        sPath = Trim(.FileName)
                        If sPath <> "" Then

                            With frmWait
                                .sTask = "chitta10part2"
                                .Tag = sPath
                                .ShowDialog()
                            End With

                        End If
                    End If
                End If
            End With
        End Using
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

    End Sub
    Private Sub grdChitta_Click(sender As Object, e As EventArgs) Handles grdChitta.Click

    End Sub
    Private Sub btn10Part2_Click(sender As Object, e As EventArgs) Handles btn10Part2.Click

        ' Export needs Adangal data, so with no Tbl_Adangal row where G_No is above zero the user
        ' is told to import it first.
        If Not cDB.RecFound("Select * from Tbl_Adangal Where G_No > 0 ", CN) Then
            Msg("No Records Found !" & vbCrLf & vbCrLf & "Please Import Adangal and then continue ...")
            Return
        End If

        Dim fOp As New lanbeTra.clsFileOP
        ' The export path is AppPath & "Exported\" & VillCode & "\" with an optional VillNo
        ' prefix. For example, VillCode V1, VillNo 12 and Fasli 1430 give
        ' Exported\V1\12-1430-10Part2.xlsx, and VillNo 0 gives Exported\V1\1430-10Part2.xlsx.
        Dim sFile As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-10Part2.xlsx"

        ' The in-use check happens before frmWait starts, so the user is asked to close an open
        ' workbook instead of the job starting on it.
        If fOp.FileInUse(sFile) Then
            Msg("Please close the Excel File in Use and Try again !")
            Return
        End If

        ' No Tag is set for this task, and only sTask selects the export job.
        frmWait.sTask = "10part2exp"
        frmWait.ShowDialog()

    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub grdChitta_KeyDown(sender As Object, e As KeyEventArgs) Handles grdChitta.KeyDown
        ' "=" binds tighter than And, so this reads as e.Control And (e.KeyCode = Keys.C), which
        ' is a Boolean And of the Ctrl state and the key test.
        If e.Control And e.KeyCode = Keys.C Then
            ' When blnLicensed is False, Ctrl+C and Ctrl+X on the grid clear any text on the
            ' clipboard at the keypress. Licensed users are left untouched.
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                Else
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                Else
                End If
            Else
            End If
        End If
    End Sub
    Private Sub grdBMem_KeyDown(sender As Object, e As KeyEventArgs)
        If e.Control And e.KeyCode = Keys.C Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                Else
                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.X Then
            If Not blnLicensed Then
                If Clipboard.ContainsText Then
                    Clipboard.Clear()
                Else
                End If
            Else
            End If
        End If
    End Sub
End Class
