Option Compare Text
Imports DevComponents.DotNetBar
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Public Class frmMultiLines
    Public sStrSFNos As String
    ''' <summary>
    ''' Cached font, created on first use and shared by every cell that needs it; it is released
    ''' when the form is disposed.
    ''' </summary>
    Private fntDiamond As Font

    Private Function GetDiamondFont() As Font
        ' The font is built only once, so formatting events that fire for every visible cell reuse
        ' one instance instead of creating a new font each time.
        If fntDiamond Is Nothing Then fntDiamond = New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        Return fntDiamond
    End Function

    Private Sub frmMultiLines_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If fntDiamond IsNot Nothing Then
            ' Setting the field back to Nothing after disposing means a later GetDiamondFont call
            ' builds a new font rather than returning a disposed one.
            fntDiamond.Dispose()
            fntDiamond = Nothing
        End If
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        pnlTop.BackColor = softBackColor

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub FrmMultiCropNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        LockGrid(grdDet)
        ' The caller must set sStrSFNos before the form loads, because GetDet reads it here.
        GetDet()
    End Sub
    Private Sub GetDet()
        ' A blank or whitespace-only list skips the query and leaves the grid empty.
        If Trim(sStrSFNos) = "" Then Exit Sub
        Dim nRwID As String = ""

        Dim sStrSFNosQ As String = Trim(sStrSFNos)
        Dim sSql As String = ""

        Dim dt As DataTable = Nothing
        With grdDet
            ' sStrSFNos goes into the IN list verbatim, so it must already be a comma-separated
            ' list of SQL values. Only rows with LType 3 and a positive G_No are loaded.
            sSql = "SELECT G_No, SF_No, LType, LTName, ClassName, Ext, EncNos FROM QryAdangal Where G_No > 0  and LType = 3 and SF_NO IN (" & sStrSFNosQ & ") "
            dt = cDB.FillData(sSql, CN, True)

            If dt.Rows.Count > 0 Then
                ' The grid gets exactly one row per result row, so grid row ndx always mirrors
                ' data row ndx.
                .RowCount = dt.Rows.Count
                For ndx As Integer = 0 To dt.Rows.Count - 1
                    .Rows(ndx).Cells("colSFNo").Value = cGen.TrimQ(dt.Rows(ndx)("SF_No"), False, True)
                    .Rows(ndx).Cells("colLTypeName").Value = cGen.TrimQ(dt.Rows(ndx)("LTName"), False, True)
                    .Rows(ndx).Cells("colLType").Value = cGen.TrimQ(dt.Rows(ndx)("LType"), False, True)
                    .Rows(ndx).Cells("colLClass").Value = cGen.TrimQ(dt.Rows(ndx)("ClassName"), False, True)
                    .Rows(ndx).Cells("colExt").Value = cGen.TrimQ(dt.Rows(ndx)("Ext"), False, True)

                    .Rows(ndx).Cells("colLines").Value = CInt(dt.Rows(ndx)("EncNos"))

                Next
                .Refresh()

                ' This puts the cursor on the first row's Lines cell so editing can start at once.
                ' It runs only when at least one row came back.
                .CurrentRow = .Rows(0)
                .CurrentColumn = .Columns("colLines")
                .Rows(0).Cells("colLines").IsSelected = True
                .Focus()
            End If
        End With
        dt = Nothing

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sSFNO As String = ""
        Dim nLines As Integer = 1
        Dim sSQL As String = ""

        For rCntr As Integer = 0 To grdDet.RowCount - 1
            sSFNO = Trim(grdDet.Rows(rCntr).Cells("colSFNo").Value)
            ' Val reads only the leading number, so a blank cell gives 0 and "3 lines" gives 3.
            nLines = Val(grdDet.Rows(rCntr).Cells("colLines").Value)

            ' Each row is updated on its own, matched by SF_No with quotes doubled and by the same
            ' LType 3 filter used when loading.
            sSQL = "Update Tbl_Adangal Set EncNos = " & nLines & " Where SF_No = '" & sSFNO.Replace("'", "''") & "' and LType = 3"

            ' The loop stops at the first failed update. Rows saved before it stay saved, and no
            ' success message is shown.
            If Not cDB.ExecuteQuery(sSQL, CN) Then
                Exit Sub
            End If
        Next

        Msg("Lines Spacing Updated Successfully !", False, "", True)

    End Sub

    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click

    End Sub


    Private Sub grdDet_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdDet.CellFormatting

        Select Case e.CellElement.ColumnInfo.Name.Trim.ToLower
            Case "colltypename", "collclass"
                e.CellElement.Font = GetDiamondFont()
            ' Every other column resets its local font, so a cell element that is reused does not
            ' keep the Diamond font from an earlier column.
            Case Else
                e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End Select

    End Sub

    Private Sub grdDet_ViewCellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles grdDet.ViewCellFormatting

        ' Header, group, browse and column-group cells, and every filter cell except the SF No
        ' filter, are drawn in the Diamond font.
        If TypeOf (e.CellElement) Is GridHeaderCellElement Or
            TypeOf (e.CellElement) Is GridGroupContentCellElement Or
            TypeOf (e.CellElement) Is GridGroupExpanderCellElement Or
            (TypeOf (e.CellElement) Is GridFilterCellElement AndAlso e.CellElement.ColumnInfo.Name.ToString.ToLower <> "colsfno") Or
            TypeOf (e.CellElement) Is GridBrowseCellElement Or
            TypeOf (e.CellElement) Is GridColumnGroupCellElement Then

            e.CellElement.Font = GetDiamondFont()
        End If

    End Sub
End Class
