' Exports grdAdangal to an .xlsx workbook with Telerik's spread export, either the checked rows or
' the unchecked ones. Both export handlers work the same way: they check the grid and the target
' file, then temporarily hide column 0 and every row to leave out, then export with hidden rows
' and columns set to DoNotExport. Afterwards they make those rows and the column visible again and
' open the file. The nested CustomCheckBoxColumn gives the grid's header row a CheckBoxHeaderCell.
Partial Public Class frmAdangalView
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub mnuSelected_Click(sender As Object, e As EventArgs)
        ' Stops when the grid has no rows at all, or when DisplayedRowCount(True) reports that
        ' none are shown.
        If grdAdangal.RowCount = 0 OrElse grdAdangal.DisplayedRowCount(True) = 0 Then
            Msg("No Details found in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        If Not Selected() Then
            Msg("No Details selected in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        MousePointer(1)
        StatusMsg("Exporting Details in the Grid. Please Wait ...")
        ' For example, with VillCode "A", VillNo 3, Fasli 7 and an empty sTag, the path is AppPath
        ' & "Exported\A\3-7-AdangalView.xlsx". With VillNo 0 the "3-" prefix is dropped. The
        ' unselected export builds the same path, so either export overwrites the other's file.
        Dim FilePath As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-AdangalView" & sTag & ".xlsx"
        ' Checked before exporting because RunExport writes to this exact path.
        If cF.FileInUse(FilePath) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        Dim cFileOp As New lanbeTra.clsFileOP()
        Dim exportengine As New Telerik.WinControls.Export.GridViewSpreadExport(grdAdangal)
        Dim rendererengine As New Telerik.WinControls.Export.SpreadExportRenderer()
        MousePointer(1)
        grdAdangal.Columns(0).IsVisible = False

        ' Each row hidden here is recorded so that exactly these rows can be shown again after the
        ' export.
        Dim hiddenRows As New List(Of Telerik.WinControls.UI.GridViewRowInfo)()
        For Each hr In GetUnCheckedRows(grdAdangal)
            hiddenRows.Add(hr)
            hr.IsVisible = False
        Next

        exportengine.ExportVisualSettings = True
        exportengine.ExportViewDefinition = True
        exportengine.ExportGroupedColumns = True
        exportengine.ExportGroupedColumns = True
        ' These two options turn the temporary hiding into the selection filter, because rows and
        ' columns that are not visible are left out of the file.
        exportengine.HiddenRowOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        exportengine.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        exportengine.ChildViewExportMode = CType(3, Telerik.WinControls.UI.Export.ChildViewExportMode)
        exportengine.RunExport(FilePath, rendererengine)

        For Each hr In hiddenRows
            hr.IsVisible = True
        Next
        grdAdangal.Columns(0).IsVisible = True
        MousePointer(0)
        StatusMsg("Exporting Details in the Grid completed.")
        Msg("Exporting Details in the Grid completed.", False, "", True)
        StatusMsg("")
        ' The file is opened only if it exists after the export. Otherwise an error message is
        ' shown.
        If cFileOp.FileIsExists(FilePath) Then cFileOp.OpenFile(FilePath) Else Msg("Problem In Exporting !!!", False, "", True)
    End Sub

    Class CustomCheckBoxColumn
        Inherits Telerik.WinControls.UI.GridViewCheckBoxColumn

        ''' <summary>
        ''' Only the table header row gets the custom header cell type. Every other row keeps the
        ''' base column's cell type.
        ''' </summary>
        Public Overrides Function GetCellType(ByVal row As Telerik.WinControls.UI.GridViewRowInfo) As Type

            If TypeOf row Is Telerik.WinControls.UI.GridViewTableHeaderRowInfo Then
                Return GetType(CheckBoxHeaderCell)
            End If

            Return MyBase.GetCellType(row)
        End Function

        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Works like mnuSelected_Click, but it stops when GetUnCheckedRows returns no rows, and it
    ''' hides the checked rows so that only the unchecked ones are exported.
    ''' </summary>
    Private Sub mnuUnSelected_Click(sender As Object, e As EventArgs)
        If grdAdangal.RowCount = 0 OrElse grdAdangal.DisplayedRowCount(True) = 0 Then
            Msg("No Details found in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        If GetUnCheckedRows(grdAdangal).Count <= 0 Then
            Msg("Unselected List not found in the Grid to Export !!!", False, "", True)
            Exit Sub
        End If
        MousePointer(1)
        StatusMsg("Exporting Details in the Grid. Please Wait ...")
        Dim FilePath As String = cGen.AppPath & "Exported\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-AdangalView" & sTag & ".xlsx"
        If cF.FileInUse(FilePath) Then
            Msg("Please close the Excel File in Use and Try again !", False, "", True)
            Exit Sub
        End If
        Dim cFileOp As New lanbeTra.clsFileOP()
        Dim exportengine As New Telerik.WinControls.Export.GridViewSpreadExport(grdAdangal)
        Dim rendererengine As New Telerik.WinControls.Export.SpreadExportRenderer()
        grdAdangal.Columns(0).IsVisible = False
        MousePointer(1)

        Dim hiddenRows As New List(Of Telerik.WinControls.UI.GridViewRowInfo)()
        ' The checked rows are hidden here, which is the reverse of the selected export.
        For Each hr In GetCheckedRows(grdAdangal)
            hr.IsVisible = False
            hiddenRows.Add(hr)
        Next

        exportengine.ExportVisualSettings = True
        exportengine.ExportViewDefinition = True
        exportengine.ExportGroupedColumns = True
        exportengine.ExportGroupedColumns = True
        exportengine.HiddenRowOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        exportengine.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        exportengine.ChildViewExportMode = CType(3, Telerik.WinControls.UI.Export.ChildViewExportMode)
        exportengine.RunExport(FilePath, rendererengine)

        For Each hr In hiddenRows
            hr.IsVisible = True
        Next
        grdAdangal.Columns(0).IsVisible = True
        MousePointer(0)
        StatusMsg("Exporting Details in the Grid completed.")
        Msg("Exporting Details in the Grid completed.", False, "", True)
        StatusMsg("")
        If cFileOp.FileIsExists(FilePath) Then cFileOp.OpenFile(FilePath) Else Msg("Problem In Exporting !!!", False, "", True)
    End Sub

End Class
