' Stand-in for the DevExpress spreadsheet engine's PDF export, which is a renderer and not rebuilt:
' each sheet's used cells are written, calculated, as a plain table with iTextSharp.LGPLv2.Core.
Imports System.Globalization
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Namespace DevExpress.Spreadsheet
    ''' <summary>
    ''' One table per sheet on A4 (turned when the sheet prints landscape), shrunk to the page width;
    ''' manual page breaks start a new page. Hidden sheets, rows and columns are left out; merged
    ''' cells span their columns; bold, alignment and borders follow the cells' formats.
    ''' </summary>
    Friend Module PdfExport
        Private Const Margin As Single = 24

        Friend Sub Write(ByVal book As Workbook, ByVal fileName As String, ByVal sheetNames() As String)
            book.Calculate()
            Dim sheets As List(Of ExcelWorksheet) = book.Worksheets.Select(Function(w) w.Sheet).Where(
                Function(s) s.Hidden = eWorkSheetHidden.Visible AndAlso
                    (sheetNames Is Nothing OrElse sheetNames.Contains(s.Name, StringComparer.OrdinalIgnoreCase))).ToList()

            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim doc As New Document(PageSizeOf(sheets.FirstOrDefault()), Margin, Margin, Margin, Margin)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()
                writer.PageEmpty = False
                For i As Integer = 0 To sheets.Count - 1
                    If i > 0 Then
                        doc.SetPageSize(PageSizeOf(sheets(i)))
                        doc.NewPage()
                    End If
                    WriteSheet(doc, sheets(i))
                Next
                doc.Close()
            End Using
        End Sub

        Private Function PageSizeOf(ByVal ws As ExcelWorksheet) As Rectangle
            Try
                If ws IsNot Nothing AndAlso ws.PrinterSettings.Orientation = eOrientation.Landscape Then Return PageSize.A4.Rotate()
            Catch ex As ArgumentException
                ' EPPlus throws for a sheet whose page setup names no orientation: portrait.
            End Try
            Return PageSize.A4
        End Function

        Private Sub WriteSheet(ByVal doc As Document, ByVal ws As ExcelWorksheet)
            If ws.Dimension Is Nothing Then Return
            Dim first As ExcelCellAddress = ws.Dimension.Start, last As ExcelCellAddress = ws.Dimension.End
            Dim cols As List(Of Integer) = Enumerable.Range(first.Column, last.Column - first.Column + 1).Where(Function(c) Not ws.Column(c).Hidden).ToList()
            If cols.Count = 0 Then Return

            ' Column widths in points (characters of 7 pixels plus 5 pixels padding), shrunk to the page.
            Dim widths() As Single = cols.Select(Function(c) CSng(((If(ws.Column(c).Width > 0, ws.Column(c).Width, ws.DefaultColWidth)) * 7 + 5) * 0.75)).ToArray()
            Dim avail As Single = doc.PageSize.Width - 2 * Margin
            Dim scale As Single = Math.Min(1.0F, avail / widths.Sum())

            ' The merged ranges as the sheet saves them: EPPlus's per-cell lookup (MergedCells(r, c)) points at other ranges once rows are deleted.
            Dim merged As List(Of ExcelAddress) = ws.MergedCells.Where(Function(a) a IsNot Nothing).Select(Function(a) New ExcelAddress(a)).ToList()
            Dim table As PdfPTable = NewTable(widths, scale)
            For r As Integer = first.Row To last.Row
                If r > first.Row AndAlso ws.Row(r - 1).PageBreak AndAlso table.Rows.Count > 0 Then
                    doc.Add(table)
                    doc.NewPage()
                    table = NewTable(widths, scale)
                End If
                If ws.Row(r).Hidden Then Continue For
                For i As Integer = 0 To cols.Count - 1
                    Dim c As Integer = cols(i)
                    Dim cell As ExcelRange = ws.Cells(r, c)
                    Dim span As Integer = 1
                    Dim text As String = CellText(cell)
                    Dim m As ExcelAddress = merged.FirstOrDefault(Function(a) a.Start.Row <= r AndAlso r <= a.End.Row AndAlso a.Start.Column <= c AndAlso c <= a.End.Column)
                    If m IsNot Nothing Then
                        ' Cells covered by a merged block's first column are drawn by it.
                        If c > m.Start.Column AndAlso i > 0 AndAlso cols(i - 1) >= m.Start.Column Then Continue For
                        span = cols.Skip(i).Count(Function(x) x <= m.End.Column)
                        Dim top As ExcelRange = ws.Cells(m.Start.Row, m.Start.Column)
                        text = If(r = m.Start.Row, CellText(top), "")
                        cell = top
                    End If
                    table.AddCell(PdfCell(cell, text, span, scale))
                Next
            Next
            If table.Rows.Count > 0 Then doc.Add(table)
        End Sub

        Private Function NewTable(ByVal widths() As Single, ByVal scale As Single) As PdfPTable
            Dim t As New PdfPTable(widths.Length)
            t.TotalWidth = widths.Sum() * scale
            t.LockedWidth = True
            t.SetWidths(widths)
            t.HorizontalAlignment = Element.ALIGN_LEFT
            Return t
        End Function

        Private Function PdfCell(ByVal cell As ExcelRange, ByVal text As String, ByVal span As Integer, ByVal scale As Single) As PdfPCell
            Dim st As ExcelStyle = cell.Style
            Dim size As Single = Math.Max(4.0F, If(st.Font.Size > 0, st.Font.Size, 11.0F) * scale)
            Dim f As New Font(Font.HELVETICA, size, If(st.Font.Bold, Font.BOLD, Font.NORMAL))
            Dim pc As New PdfPCell(New Phrase(text, f))
            pc.Colspan = span
            pc.Padding = 1.5F * scale + 0.5F
            Select Case st.HorizontalAlignment
                Case ExcelHorizontalAlignment.Center, ExcelHorizontalAlignment.CenterContinuous
                    pc.HorizontalAlignment = Element.ALIGN_CENTER
                Case ExcelHorizontalAlignment.Right
                    pc.HorizontalAlignment = Element.ALIGN_RIGHT
                Case ExcelHorizontalAlignment.General
                    pc.HorizontalAlignment = If(IsNumber(cell.Value), Element.ALIGN_RIGHT, Element.ALIGN_LEFT)
                Case Else
                    pc.HorizontalAlignment = Element.ALIGN_LEFT
            End Select
            pc.Border = If(st.Border.Top.Style <> ExcelBorderStyle.None, Rectangle.TOP_BORDER, 0) Or
                        If(st.Border.Bottom.Style <> ExcelBorderStyle.None, Rectangle.BOTTOM_BORDER, 0) Or
                        If(st.Border.Left.Style <> ExcelBorderStyle.None, Rectangle.LEFT_BORDER, 0) Or
                        If(st.Border.Right.Style <> ExcelBorderStyle.None, Rectangle.RIGHT_BORDER, 0)
            pc.BorderWidth = 0.5F
            Return pc
        End Function

        Private Function IsNumber(ByVal v As Object) As Boolean
            Return TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single OrElse TypeOf v Is Long
        End Function

        ''' <summary>
        ''' The cell as shown. Excel reads a second point in a number format such as "0.00.0" as a
        ''' literal, so 1.235 shows as 1.23.5; that is done here, the rest is EPPlus's formatting.
        ''' </summary>
        Private Function CellText(ByVal cell As ExcelRange) As String
            Dim fmt As String = cell.Style.Numberformat.Format
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(fmt, ""), "^0\.(0+)\.(0+)$")
            If m.Success AndAlso IsNumber(cell.Value) Then
                Dim a As Integer = m.Groups(1).Length
                Dim s As String = Convert.ToDouble(cell.Value).ToString("0." & New String("0"c, a + m.Groups(2).Length), CultureInfo.InvariantCulture)
                Dim p As Integer = s.IndexOf("."c) + 1 + a
                Return s.Substring(0, p) & "." & s.Substring(p)
            End If
            Return cell.Text
        End Function
    End Module
End Namespace
