' Stand-in for Telerik UI for WinForms: the grid's spreadsheet export, which writes an .xlsx
' workbook of the grid's rows and columns with EPPlus 4.5.3.3.
Imports System.IO
Imports OfficeOpenXml
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Namespace Telerik.WinControls.Export

    ''' <summary>Exports a RadGridView: a header line of column captions, one line per row, then the summary rows.</summary>
    Public Class GridViewSpreadExport
        Private ReadOnly _grid As RadGridView

        Public Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public Property HiddenRowOption As HiddenOption = HiddenOption.DoNotExport
        Public Property HiddenColumnOption As HiddenOption = HiddenOption.DoNotExport
        ''' <summary>The stand-in's grids have no child views: every mode writes the one table.</summary>
        Public Property ChildViewExportMode As ChildViewExportMode = ChildViewExportMode.ExportFirstView
        ''' <summary>Cells take the colours and bold or italic font the grid shows them with.</summary>
        Public Property ExportVisualSettings As Boolean
        Public Property ExportViewDefinition As Boolean
        Public Property ExportGroupedColumns As Boolean

        Public Sub RunExport(fileName As String, renderer As SpreadExportRenderer)
            Dim columns As List(Of GridViewDataColumn) = _grid.Columns.
                Where(Function(c) Not TypeOf c Is GridViewCommandColumn AndAlso (c.IsVisible OrElse HiddenColumnOption <> HiddenOption.DoNotExport)).
                OrderBy(Function(c) c.Inner.DisplayIndex).ToList()
            Using package As New ExcelPackage()
                Dim sheet As ExcelWorksheet = package.Workbook.Worksheets.Add("Sheet1")
                For i As Integer = 0 To columns.Count - 1
                    sheet.Cells(1, i + 1).Value = columns(i).HeaderText
                    sheet.Cells(1, i + 1).Style.Font.Bold = True
                    sheet.Column(i + 1).Width = Math.Max(8, columns(i).Width / 7)
                    If Not columns(i).IsVisible AndAlso HiddenColumnOption = HiddenOption.ExportAsHidden Then sheet.Column(i + 1).Hidden = True
                Next
                Dim line As Integer = 1
                For Each row As GridViewRowInfo In _grid.Rows
                    If Not row.IsVisible AndAlso HiddenRowOption = HiddenOption.DoNotExport Then Continue For
                    line += 1
                    For i As Integer = 0 To columns.Count - 1
                        renderer.WriteCell(sheet.Cells(line, i + 1), row.Row.Cells(columns(i).Index), ExportVisualSettings)
                    Next
                    If Not row.IsVisible AndAlso HiddenRowOption = HiddenOption.ExportAsHidden Then sheet.Row(line).Hidden = True
                Next
                For Each summaryRow As GridViewSummaryRowItem In _grid.SummaryRowsTop.Concat(_grid.SummaryRowsBottom)
                    line += 1
                    For Each item As GridViewSummaryItem In summaryRow
                        Dim i As Integer = columns.FindIndex(Function(c) String.Equals(c.Name, item.Name, StringComparison.OrdinalIgnoreCase))
                        If i < 0 Then Continue For
                        sheet.Cells(line, i + 1).Value = item.Evaluate(_grid)
                        sheet.Cells(line, i + 1).Style.Font.Bold = True
                    Next
                Next
                renderer.Save(package, fileName)
            End Using
        End Sub
    End Class

    ''' <summary>Writes the cells and the workbook file.</summary>
    Public Class SpreadExportRenderer

        ''' <summary>
        ''' A list column writes the text it shows, any other column its value (numbers stay
        ''' numbers); with visual settings the cell takes the colours and font style that the
        ''' grid's formatting gives it.
        ''' </summary>
        Friend Sub WriteCell(target As ExcelRange, cell As DataGridViewCell, visual As Boolean)
            Dim value As Object = cell.Value
            If TypeOf cell Is DataGridViewComboBoxCell Then value = cell.FormattedValue
            If IsDBNull(value) Then value = Nothing
            target.Value = value
            If TypeOf value Is Date Then target.Style.Numberformat.Format = "dd-mm-yyyy"
            If Not visual Then Exit Sub
            Dim style As DataGridViewCellStyle = CType(cell.DataGridView, RadGridView).FormattedStyle(cell)
            If Not style.ForeColor.IsEmpty AndAlso style.ForeColor <> SystemColors.ControlText Then target.Style.Font.Color.SetColor(style.ForeColor)
            If Not style.BackColor.IsEmpty AndAlso style.BackColor <> SystemColors.Window Then
                target.Style.Fill.PatternType = OfficeOpenXml.Style.ExcelFillStyle.Solid
                target.Style.Fill.BackgroundColor.SetColor(style.BackColor)
            End If
            If style.Font IsNot Nothing Then
                target.Style.Font.Bold = style.Font.Bold
                target.Style.Font.Italic = style.Font.Italic
            End If
        End Sub

        ''' <summary>Writes the workbook, replacing any file of that name.</summary>
        Friend Sub Save(package As ExcelPackage, fileName As String)
            Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
            If File.Exists(fileName) Then File.Delete(fileName)
            package.SaveAs(New FileInfo(fileName))
        End Sub
    End Class

End Namespace
