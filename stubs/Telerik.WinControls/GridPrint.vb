' Stand-in for Telerik UI for WinForms: printing of a grid, built on the stock PrintDocument. Each
' page draws the grid's column captions and as many of its shown rows as fit, as a table.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Telerik.WinControls.UI

    ''' <summary>Text drawn faintly across each printed page.</summary>
    Public Class RadPrintWatermark
        Inherits Component

        Public Property Text As String = ""
    End Class

    Public Class RadPrintDocument
        Inherits PrintDocument

        Private _nextRow As Integer
        Private _page As Integer

        ''' <summary>The RadGridView that is printed.</summary>
        Public Property AssociatedObject As Object
        Public Property HeaderFont As Font = Control.DefaultFont
        Public Property FooterFont As Font = Control.DefaultFont
        Public Property Watermark As RadPrintWatermark

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            _nextRow = 0
            _page = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim grid As RadGridView = TryCast(AssociatedObject, RadGridView)
            ' Any AssociatedObject other than a RadGridView prints a single blank page here,
            ' whereas Telerik prints any printable control it is given.
            If grid Is Nothing Then Exit Sub
            Dim columns As List(Of GridViewDataColumn) = grid.Columns.
                Where(Function(c) c.IsVisible AndAlso Not TypeOf c Is GridViewCommandColumn).
                OrderBy(Function(c) c.Inner.DisplayIndex).ToList()
            If columns.Count = 0 Then Exit Sub
            Dim area As Rectangle = e.MarginBounds
            Dim scale As Single = CSng(area.Width / columns.Sum(Function(c) c.Width))
            Dim g As Graphics = e.Graphics
            _page += 1

            If Watermark IsNot Nothing AndAlso Watermark.Text <> "" Then
                ' The watermark's look is fixed here: 48 points in the footer font's family, grey
                ' at alpha 40, centred and level. Telerik's watermark has its own font, colour,
                ' opacity and angle settings.
                Using f As New Font(FooterFont.FontFamily, 48), b As New SolidBrush(Color.FromArgb(40, Color.Gray)),
                      sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(Watermark.Text, f, b, area, sf)
                End Using
            End If

            Dim y As Single = area.Top
            y += DrawLine(g, area.Left, y, scale, columns, columns.Select(Function(c) c.HeaderText).ToList(), HeaderFont)
            Dim rowFont As Font = grid.Font
            Dim rowHeight As Single = rowFont.GetHeight(g) + 6
            While _nextRow < grid.Rows.Count AndAlso y + rowHeight <= area.Bottom
                Dim row As GridViewRowInfo = grid.Rows(_nextRow)
                _nextRow += 1
                If Not row.IsVisible Then Continue While
                Dim texts As List(Of String) = columns.Select(Function(c) Convert.ToString(row.Row.Cells(c.Index).FormattedValue)).ToList()
                y += DrawLine(g, area.Left, y, scale, columns, texts, rowFont)
            End While

            g.DrawString("Page " & _page, FooterFont, Brushes.Black, area.Left, area.Bottom + 4)
            e.HasMorePages = _nextRow < grid.Rows.Count
        End Sub

        ''' <summary>Draws one line of the table, a boxed cell per column; returns its height.</summary>
        Private Shared Function DrawLine(g As Graphics, x As Single, y As Single, scale As Single, columns As List(Of GridViewDataColumn),
                                         texts As List(Of String), font As Font) As Single
            Dim h As Single = font.GetHeight(g) + 6
            Using sf As New StringFormat() With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter,
                                                  .FormatFlags = StringFormatFlags.NoWrap}
                For i As Integer = 0 To columns.Count - 1
                    Dim w As Single = columns(i).Width * scale
                    Select Case columns(i).TextAlignment
                        Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : sf.Alignment = StringAlignment.Far
                        Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : sf.Alignment = StringAlignment.Center
                        Case Else : sf.Alignment = StringAlignment.Near
                    End Select
                    g.DrawRectangle(Pens.Gray, x, y, w, h)
                    g.DrawString(texts(i), font, Brushes.Black, New RectangleF(x + 2, y, w - 4, h), sf)
                    x += w
                Next
            End Using
            Return h
        End Function
    End Class

End Namespace
