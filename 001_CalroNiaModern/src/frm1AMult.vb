' Collects crop rows in a grid and saves them against every survey field selected by sStrSFNos,
' one set of Tbl_Adangal_CropNew rows per field. Loading fills the crop and irrigation-source
' combo columns. Each edit or deletion in the area column rebuilds the grid's sum row. The frame
' holding the unit choice stays enabled only while the area total is zero. That choice decides
' whether saved areas are absolute values or percentages of each field's available extent, which
' is capped on save.
Option Compare Text
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls
Imports System.ComponentModel
Imports Telerik.WinControls.UI.Data
Public Class frm1AMult

    ''' <summary>
    ''' Comma-separated field numbers set by the caller before Save. A blank value makes Save take
    ''' every field with G_No &gt; 0.
    ''' </summary>
    Public sStrSFNos As String
    ''' <summary>
    ''' Applied to grid columns 2 and 3 and to every header cell. Released in the Disposed handler
    ''' together with the family.
    ''' </summary>
    Private ReadOnly famDiamond As New FontFamily("Diamond")
    Private ReadOnly fntDiamond As New Font(famDiamond, 9, FontStyle.Regular)
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        pnlBottom.BackColor = softBackColor


    End Sub

    Private Sub frm1AMult_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        fntDiamond.Dispose()
        famDiamond.Dispose()
    End Sub

    ''' <summary>
    ''' Disposing on close raises Disposed, which frees the font objects.
    ''' </summary>
    Private Sub frm1AMult_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frm1AMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm1AMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetCrops()
    End Sub

    ''' <summary>
    ''' The crop list is limited to CropID &lt; 200. Header texts are set by column index, so they
    ''' depend on the designer's column order. Column 0 is hidden.
    ''' </summary>
    Private Sub GetCrops()
        Dim gvC As GridViewComboBoxColumn = Nothing
        gvC = CType(grdCrops.Columns.Item("colCrops"), GridViewComboBoxColumn)
        If Not gvC Is Nothing Then
            cDB.SetComboList(CN, gvC, "Select * from Tbl_Crop Where CropID < 200 Order by CropOrd ASC", "CropName", "CropId", False)
        End If

        gvC = Nothing
        gvC = CType(grdCrops.Columns.Item("colSrc"), GridViewComboBoxColumn)
        If Not gvC Is Nothing Then
            cDB.SetComboList(CN, gvC, "Select * from Tbl_Irr Order by IrrID ASC", "IrrName", "IrrId", False)
        End If

        gvC = Nothing
        With grdCrops
            .Columns(0).HeaderText = "Bghfk;"
            .Columns(0).IsVisible = False
            .Columns(1).HeaderText = "rh.khjk;"
            .Columns(2).HeaderText = "eP.gh"
            .Columns(3).HeaderText = "gapu;fs;"
            .Columns(4).HeaderText = "gug;g["
            .Columns(5).HeaderText = "m.khjk;"
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub

    Private Sub optHect_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles optHect.ToggleStateChanged
        OptGrid()
    End Sub

    ''' <summary>
    ''' Val turns a blank or non-numeric area into 0, so such rows do not add to the total that
    ''' locks the unit frame.
    ''' </summary>
    Private Sub CalcTotal()
        Dim lTot As Double = 0
        Dim lComp As Double = 0
        With grdCrops
            For X As Integer = 0 To .RowCount - 1
                lTot = lTot + Val(.Rows(X).Cells("colAres").Value)
            Next
            For X As Integer = 0 To .SummaryRowsTop.Count - 1
                .SummaryRowsTop.RemoveAt(X)
            Next
            For X As Integer = 0 To .SummaryRowsBottom.Count - 1
                .SummaryRowsBottom.RemoveAt(X)
            Next
            ' The single Sum item shows three decimals in hectare mode and whole numbers in
            ' percentage mode, matching OptGrid.
            Dim mSummary As New GridViewSummaryRowItem()
            mSummary.Add(New GridViewSummaryItem("colAres", "  {0:N" & IIf(optHect.IsChecked, "3", "0") & "}", GridAggregateFunction.Sum))
            .SummaryRowsBottom.Add(mSummary)
        End With
        ' Once any area is entered the unit can no longer be switched. Deleting rows back to a
        ' zero total unlocks it again.
        fraOpt.Enabled = lTot = 0
    End Sub

    Private Sub OptGrid()
        With grdCrops
            ' Returns without change when the grid has no columns yet, because colAres would not
            ' exist.
            If (.ColumnCount = 0) Then Exit Sub
            Dim Col As GridViewDataColumn = .Columns.Item("colAres")
            Col.FormatString = "{0:N" & IIf(optHect.IsChecked, "3", "0") & "}"
        End With
    End Sub

    Private Sub optPer_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles optPer.ToggleStateChanged
        OptGrid()
    End Sub

    Private Sub grdCrops_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdCrops.Click

    End Sub

    ''' <summary>
    ''' Both this handler and CellValueChanged recompute the total. The column name is compared in
    ''' lower case.
    ''' </summary>
    Private Sub grdCrops_CellEndEdit(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles grdCrops.CellEndEdit
        If e.Column.Name.ToString.ToLower.Trim = "colares" Then
            CalcTotal()
        End If
    End Sub

    ''' <summary>
    ''' Any failed query leaves the method at once, with no message and the form still open. When
    ''' the query returns no fields, the form closes without a message.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim x As Integer = 0
        Dim SFList As String
        ' Builds the IN list. For example, 12,13A becomes 12','13A, and the surrounding quotes are
        ' added below.
        SFList = Replace(Replace(sStrSFNos, "'", "''"), ",", "','")
        Dim sSFNo As String = ""
        Dim dT As DataTable = Nothing
        Dim sSQL As String = ""
        Dim lphyArea As Double = 0
        Dim lArea As Double = 0
        Dim lTot As Double = 0
        ' AvailExt is the field extent minus its water-resource area. It caps every crop area
        ' saved for that field.
        sSQL = "SELECT G_No, SF_No, LTName, Ext, Ext-WaterResAres AS AvailExt FROM QryAdangal Where G_No > 0 "
        If Trim(sStrSFNos) <> "" Then
            sSQL = sSQL & " and SF_NO IN ('" & SFList & "') "
        End If
        dT = cDB.FillData(sSQL, CN, True)
        If dT.Rows.Count > 0 Then
            For n As Integer = 1 To dT.Rows.Count
                sSFNo = cGen.TrimQ(dT.Rows(n - 1).Item("SF_No"), False, True)
                lphyArea = Val(cGen.TrimQ(dT.Rows(n - 1).Item("AvailExt"), False, True))
                lTot = 0
                With grdCrops
                    Dim blnOver As Boolean = False
                    ' With chkDel unchecked, all existing crop rows of the field are removed
                    ' first. Otherwise only rows matching each grid row's crop, Bogam and month
                    ' are replaced.
                    If Not chkDel.Checked Then
                        sSQL = "Delete from Tbl_Adangal_CropNew where SF_No = '" & sSFNo & "' "
                        If Not cDB.ExecuteQuery(sSQL, CN) Then Exit Sub
                    End If
                    For nR = 1 To .Rows.Count
                        .Rows(nR - 1).Cells("colBogam").Value = txtBogam.Value
                        ' Every row first gets the txtBogam value. The first row whose leading
                        ' cell is zero ends the loop, and later rows are ignored.
                        If Val(cGen.TrimQ(.Rows(nR - 1).Cells(x).Value, False, True)) = 0 Then Exit For
                        sSQL = "Delete from Tbl_Adangal_CropNew where SF_No = '" & sSFNo & "' and CropIDX = " & Val(.Rows(nR - 1).Cells("colCrops").Value) & " and Bogam = " & Val(.Rows(nR - 1).Cells("colBogam").Value) & " and CropMonth = " & Val(.Rows(nR - 1).Cells("colMon").Value)
                        If Not cDB.ExecuteQuery(sSQL, CN) Then Exit Sub
                        ' The first six cells are taken in column order as Bogam, CropMonth,
                        ' SrcIdx, CropIdx, area and CultMon. OrdNo is the grid row number.
                        sSQL = "Insert into Tbl_Adangal_CropNew (SF_No,Bogam,CropMonth,SrcIdx,CropIdx,CropExt,CultMon,OrdNo,RowNo) Values ('" & sSFNo & "',"
                        sSQL = sSQL & Val(cGen.TrimQ(.Rows(nR - 1).Cells(x).Value, False, True)) & ","
                        sSQL = sSQL & Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 1).Value, False, True)) & ","
                        sSQL = sSQL & Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 2).Value, False, True)) & ","
                        sSQL = sSQL & Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 3).Value, False, True)) & ","
                        If optHect.IsChecked Then
                            lArea = Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 4).Value, False, True))
                            ' In hectare mode an area above the available extent is cut to it and
                            ' ends the rows for that field. For example, with 2.5 available and 3
                            ' entered, 2.5 is written and the loop stops.
                            If lphyArea < lArea Then
                                lArea = lphyArea : blnOver = True
                            End If
                            sSQL = sSQL & lArea & ","
                        Else
                            ' In percentage mode the running sum is trimmed back to the available
                            ' extent. For example, with 2 available, rows of 60% and 50% give 1.2
                            ' and 1.0, so lTot is 2.2 and the second row becomes 0.8. A further
                            ' 10% row gives 0.2 - 0.4 = -0.2 and is not inserted.
                            lArea = lphyArea * (Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 4).Value, False, True)) / 100)
                            lArea = Math.Round(lArea, 4)
                            If lArea > lphyArea Then
                                lArea = lphyArea
                            End If
                            lTot = lTot + lArea
                            If lTot > lphyArea Then
                                lArea = lArea - (lTot - lphyArea)
                            End If
                            sSQL = sSQL & lArea & ","
                        End If

                        sSQL = sSQL & Val(cGen.TrimQ(.Rows(nR - 1).Cells(x + 5).Value, False, True)) & ","
                        sSQL = sSQL & nR & ",1)"
                        ' Rows whose area works out to zero or less are never inserted, although
                        ' their delete has already run.
                        If lArea > 0 Then
                            If Not cDB.ExecuteQuery(sSQL, CN) Then Exit Sub
                        End If

                        If blnOver Then Exit For
                    Next
                End With
            Next
            ' One confirmation is shown after all fields are written, and then the form closes.
            TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")

        End If
        dT = Nothing
        Me.Close()
    End Sub


    Private Sub grdCrops_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.CellFormatting
        Dim myFont As Font = fntDiamond
        ' Only the cells of columns 2 and 3 get the Diamond font. Other data cells keep the grid
        ' default.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            e.CellElement.Font = myFont
        End If
    End Sub

    Private Sub grdCrops_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdCrops.ViewCellFormatting
        Dim myFont As Font = fntDiamond
        ' Header cells get the same font, since the header texts set in GetCrops are written for
        ' it.
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = myFont
        End If
    End Sub

    Private Sub grdCrops_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles grdCrops.CellValueChanged
        If e.Column.Name.ToString.ToLower.Trim = "colares" Then
            CalcTotal()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes after a row is removed, so the sum row and the frame lock follow the remaining
    ''' rows.
    ''' </summary>
    Private Sub grdCrops_UserDeletedRow(sender As Object, e As GridViewRowEventArgs) Handles grdCrops.UserDeletedRow
        CalcTotal()

    End Sub

    Private Sub fraOpt_Click(sender As Object, e As EventArgs) Handles fraOpt.Click

    End Sub

    Private Sub grdCrops_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles grdCrops.CellEditorInitialized

    End Sub

    Private Sub txtBogam_ValueChanged(sender As Object, e As EventArgs) Handles txtBogam.ValueChanged

    End Sub
End Class
