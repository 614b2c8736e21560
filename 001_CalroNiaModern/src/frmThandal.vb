' Option Compare Text makes the string comparisons in this file ignore case. On load the form
' fills grdDet from QryBMemo_Det and adds a bottom summary row that totals the amount, fine and
' rounded columns. The owner and payer cells, their editors and the header cells get a 9-point
' Diamond font. Save first runs SaveValidate, then builds an Update on Tbl_Enc_Det for each row
' whose first cell is a positive number.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data
Imports GemBox.Spreadsheet
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Export
Public Class frmThandal

#Region " Objects and Public Variables "
#End Region

#Region " Vairables and Constants "
#End Region

#Region " Functions and Sub "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

        ' The editor event has no Handles clause, so it is attached here. Without this line,
        ' editors would keep the grid's default font.
        AddHandler grdDet.CellEditorInitialized, AddressOf grdDet_CellEditorInitialized

    End Sub

    Private Sub CalcTotal()


    End Sub
    Private Sub MoveRow(ByRef objGrid As RadGridView, moveUp As Boolean)

    End Sub
    Private Sub grdDet_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdDet.CellFormatting
        ' Static keeps one Font across calls, so a new Font is not created for every cell that is
        ' formatted.
        Static SmallFont As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        Select Case e.Column.Name.ToLower
            Case "colowner", "colpayer"
                e.CellElement.Font = SmallFont
            Case Else
                ' Grid cell elements are reused as rows scroll. A cell that once showed an owner
                ' or payer value must have its local font cleared, or it keeps the Diamond font.
                e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End Select

    End Sub

    ''' <summary>
    ''' Gives the cell's editor the Diamond font that grdDet_CellFormatting gives the owner and payer columns.
    ''' </summary>
    Private Sub grdDet_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs)
        ' Both casts are TryCast and the null-conditional stops at a missing editor. So when there
        ' is no active editor, or it is not a BaseInputEditor, the result is Nothing and the sub
        ' exits.
        Dim oElement As Telerik.WinControls.VisualElement = TryCast(TryCast(CType(sender, RadGridView).ActiveEditor, BaseInputEditor)?.EditorElement, Telerik.WinControls.VisualElement)
        If oElement Is Nothing Then Exit Sub
        If e.Column.Name.ToLower = "colowner" Or e.Column.Name.ToLower = "colpayer" Then
            oElement.Font = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Else
            ' One editor serves every column, so the other columns drop the font again.
            oElement.ResetValue(Telerik.WinControls.VisualElement.FontProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
    ''' <summary>
    ''' Disposing on close releases the form and its controls once the window is gone.
    ''' </summary>
    Private Sub frmThandal_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub SetGrid()


    End Sub
    Private Sub GetDet()
        Dim iSlNo As Integer = 0
        Dim strSQL As String = ""
        Dim strTemp As String = ""

        strSQL = "Select * from QryBMemo_Det "
        Dim dt As DataTable = Nothing

        ' FillData runs the query over CN, and ClearGrid then gets the number of rows that came
        ' back.
        dt = cDB.FillData(strSQL, CN, True)
        ClearGrid(grdDet, dt.Rows.Count)
        With Me.grdDet
            For I As Integer = 0 To dt.Rows.Count - 1
                ' Under Option Compare Text this test ignores case, so "ABC" and "abc" count as
                ' the same name.
                If strTemp <> cGen.TrimQ(dt.Rows(I)("EncName"), False, True) Then
                    iSlNo += 1
                Else
                End If
            Next
        End With
        CalcSTotal()

    End Sub
    Private Sub CalcSTotal()
        Dim smRow As GridViewSummaryRowItem
        Dim dTot As Double

        With grdDet
            For I As Integer = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(I)
            Next
            For J As Integer = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(J)
            Next

            smRow = New GridViewSummaryRowItem
            ' For example, a colAmt sum of 1234.5 shows as "  1,234.50" in an en-US culture.
            ' colRounded uses N0, so a sum of 1234.6 shows as "1,235".
            smRow.Add(New GridViewSummaryItem("colAmt", "  {0:N2}", GridAggregateFunction.Sum))
            smRow.Add(New GridViewSummaryItem("colTFine", "  {0:N2}", GridAggregateFunction.Sum))
            smRow.Add(New GridViewSummaryItem("colRounded", "  {0:N0}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(smRow)

            dTot = 0
            For i = 0 To .Rows.Count - 1
                If dTot > 0 Then Exit For
            Next
            ' Save is enabled only when dTot ends above zero.
            cmdSave.Enabled = (dTot > 0)

        End With


    End Sub
    Private Sub frmEncDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetDet()

        Me.grdDet.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill

    End Sub

    Private Sub InitDet()


    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' True only when every numbered row has a nonzero colAmt. Only the first failing row is
    ''' reported.
    ''' </summary>
    Private Function SaveValidate() As Boolean

        With grdDet
            For I As Integer = 0 To .Rows.Count - 1
                ' Val turns a non-numeric first cell such as "abc" into 0, so that row counts as
                ' unnumbered and is skipped.
                If Val(.Rows(I).Cells(0).Value) > 0 Then
                    If Val(.Rows(I).Cells("colAmt").Value) = 0 Then
                        TamilMsg("jPh;it msit Fwpg;gplt[k;", MessageBoxButtons.OK, cGen.AppName)
                        ' Making the failing row current takes the user straight to the missing
                        ' amount.
                        .Rows(I).IsCurrent = True
                        ' Exit Function without a Return leaves the Boolean default of False,
                        ' which makes cmdSave_Click stop.
                        Exit Function
                    End If
                End If
            Next
        End With

        Return True

    End Function
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        ' When validation fails, no statements are built.
        If SaveValidate() = False Then Exit Sub

        Dim strSQL As String = ""

        With grdDet
            For I As Integer = 0 To .Rows.Count - 1
                ' Tharam and Theervai go into the statement as Val numbers, so "12.5x" becomes
                ' 12.5. SF_N and EncName are matched as quoted strings after cGen.TrimQ. strSQL is
                ' reassigned for each row, so after the loop it holds the statement for the last
                ' numbered row.
                If Val(cGen.TrimQ(.Rows(I).Cells(0).Value, False, True)) > 0 Then
                    ' for updating encroachment detail table

                    strSQL = "Update Tbl_Enc_Det Set A_Tharam = " & Val(cGen.TrimQ(.Rows(I).Cells("colTharam").Value, False, True)) & ", A_Theervai = " & Val(cGen.TrimQ(.Rows(I).Cells("colTheervai").Value, False, True)) & " Where SF_N = '" & cGen.TrimQ(.Rows(I).Cells("colSFNo").Value, False, True) & "' and EncName = '" & cGen.TrimQ(.Rows(I).Cells("colName").Value, False, True) & "' "

                End If
            Next
        End With
        ' The confirmation appears only when at least one numbered row produced a statement;
        ' otherwise strSQL stays empty.
        If strSQL <> "" Then
            TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
        End If
    End Sub
    Private Sub grdDet_CellValueChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles grdDet.CellValueChanged

        Select Case e.Column.Name.ToLower
            Case "colamt"
        End Select

    End Sub
    Private Sub grdDet_ViewCellFormatting(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdDet.ViewCellFormatting

        Static SmallFont As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)

        ' Only header cells are changed here. Data cells are left to grdDet_CellFormatting, which
        ' handles the owner and payer fonts.
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = SmallFont
        End If

    End Sub
    Private Sub btnMemU_Click(sender As Object, e As EventArgs)
        MoveRow(grdDet, True)
    End Sub
    Private Sub btnMemD_Click(sender As Object, e As EventArgs)
        MoveRow(grdDet, False)
    End Sub
    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click

    End Sub

#End Region

End Class
