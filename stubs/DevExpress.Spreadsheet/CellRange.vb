' Stand-in for the DevExpress spreadsheet engine: cell ranges, their values, formulas and formats,
' built on EPPlus 4.5.3.3.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Namespace DevExpress.Spreadsheet
    ''' <summary>
    ''' DevExpress's enum also has General, Fill, Justify and further kinds; only these three exist
    ''' in this stub.
    ''' </summary>
    Public Enum SpreadsheetHorizontalAlignment
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' DevExpress's enum also has Justify and Distributed; only these three exist in this stub.
    ''' </summary>
    Public Enum SpreadsheetVerticalAlignment
        Top
        Center
        Bottom
    End Enum

    ''' <summary>
    ''' DevExpress's enum also has None, Double and the accounting kinds; Single is the only one in
    ''' this stub.
    ''' </summary>
    Public Enum UnderlineType
        [Single]
    End Enum

    ''' <summary>
    ''' DevExpress offers many line styles, such as Medium and Dashed; Thin is the only one in this
    ''' stub.
    ''' </summary>
    Public Enum BorderLineStyle
        Thin
    End Enum

    ''' <summary>
    ''' A block of cells by A1 address. Formula text is read in R1C1 notation when the workbook's
    ''' DocumentSettings.R1C1ReferenceStyle is set, else in A1 notation.
    ''' </summary>
    Public Class CellRange
        Friend ReadOnly Owner As Worksheet
        Private ReadOnly sAddress As String

        Friend Sub New(ByVal ws As Worksheet, ByVal address As String)
            Owner = ws
            sAddress = address
        End Sub

        ''' <summary>The EPPlus range, taken anew each time, as CopyFrom can replace the sheet.</summary>
        Friend ReadOnly Property R As ExcelRange
            Get
                Return Owner.Sheet.Cells(sAddress)
            End Get
        End Property

        ''' <summary>
        ''' Reads the first cell's value, calculated if it holds a formula. Takes any value, also the
        ''' Object items of a DataRow; setting it replaces a formula, for every cell of the block.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim c As ExcelRange = Owner.Sheet.Cells(R.Start.Row, R.Start.Column)
                If c.Formula <> "" Then c.Calculate()
                Return New CellValue(c.Value)
            End Get
            Set(ByVal v As Object)
                R.Value = CellValue.Plain(v)
            End Set
        End Property

        Public Sub SetValue(ByVal v As Object)
            Value = v
        End Sub

        ''' <summary>Text as if typed: "=…" is a formula, a number or TRUE/FALSE is taken as such, else text.</summary>
        Public Sub SetValueFromText(ByVal text As String)
            Dim d As Double
            ' Dates, times and percentages are not recognised in this stub and stay text, unlike
            ' DevExpress, which takes them as a typed cell would.
            If text Is Nothing OrElse text = "" Then
                R.Value = Nothing
            ElseIf text.StartsWith("=") Then
                Formula = text
            ElseIf Double.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, d) Then
                R.Value = d
            ElseIf String.Equals(text, "TRUE", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(text, "FALSE", StringComparison.OrdinalIgnoreCase) Then
                R.Value = String.Equals(text, "TRUE", StringComparison.OrdinalIgnoreCase)
            Else
                R.Value = text
            End If
        End Sub

        ''' <summary>
        ''' Write-only in this stub; DevExpress's Formula can also be read.
        ''' </summary>
        Public WriteOnly Property Formula As String
            Set(ByVal f As String)
                Dim body As String = If(f, "").TrimStart("="c)
                If Owner.Book.DocumentSettings.R1C1ReferenceStyle Then
                    R.FormulaR1C1 = body
                Else
                    R.Formula = body
                End If
                ' Excel sizes a SUMIF's sum range like its criteria range; EPPlus needs both the same size.
                For Each c As ExcelRangeBase In R
                    If SumIfRx.IsMatch(c.Formula) Then c.Formula = SumIfRx.Replace(c.Formula, AddressOf SizeSumRange)
                Next
            End Set
        End Property

        Private Shared ReadOnly SumIfRx As New Regex("SUMIF\((\$?[A-Z]+\$?\d+:\$?[A-Z]+\$?\d+),(""(?:[^""]|"""")*""|[^,()]+),(\$?[A-Z]+\$?\d+)(?::\$?[A-Z]+\$?\d+)?\)", RegexOptions.IgnoreCase)

        Private Shared Function SizeSumRange(ByVal m As Match) As String
            Dim oCrit As New ExcelAddress(m.Groups(1).Value.Replace("$", ""))
            Dim oSum As New ExcelAddress(m.Groups(3).Value.Replace("$", ""))
            Dim sSum As String = m.Groups(3).Value & ":" & ExcelCellBase.GetAddress(oSum.Start.Row + oCrit.Rows - 1, oSum.Start.Column + oCrit.Columns - 1)
            Dim sCrit As String = m.Groups(2).Value
            ' EPPlus takes no wildcard after "<>": what does not match is the whole less what does.
            If sCrit.StartsWith("""<>") AndAlso (sCrit.Contains("*") OrElse sCrit.Contains("?")) Then
                Return "(SUM(" & sSum & ")-SUMIF(" & m.Groups(1).Value & ",""" & sCrit.Substring(3) & "," & sSum & "))"
            End If
            Return "SUMIF(" & m.Groups(1).Value & "," & sCrit & "," & sSum & ")"
        End Function

        ''' <summary>Empties values and formulas; formats stay.</summary>
        Public Sub ClearContents()
            R.Value = Nothing
        End Sub

        Public Sub Merge()
            R.Merge = True
        End Sub

        Public WriteOnly Property NumberFormat As String
            Set(ByVal value As String)
                R.Style.Numberformat.Format = value
            End Set
        End Property

        ''' <summary>Width of each column of the block, in the workbook's Unit.</summary>
        Public WriteOnly Property ColumnWidth As Double
            Set(ByVal value As Double)
                ' Excel counts widths in characters of 7 pixels (96 per inch) plus 5 pixels padding.
                Dim chars As Double = Math.Max(0, (Owner.Book.ToPoints(value) * 96.0 / 72.0 - 5.0) / 7.0)
                For c As Integer = R.Start.Column To R.End.Column
                    Owner.Sheet.Column(c).Width = chars
                Next
            End Set
        End Property

        Public Sub AutoFitColumns()
            R.AutoFitColumns()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return R.End.Row - R.Start.Row + 1
            End Get
        End Property

        ''' <summary>Zero-based index of the last row.</summary>
        Public ReadOnly Property BottomRowIndex As Integer
            Get
                Return R.End.Row - 1
            End Get
        End Property

        Public ReadOnly Property Font As SpreadsheetFont
            Get
                Return New SpreadsheetFont(R.Style.Font)
            End Get
        End Property

        Public ReadOnly Property Alignment As Alignment
            Get
                Return New Alignment(R.Style)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(R.Style.Border)
            End Get
        End Property
    End Class

    ''' <summary>A single cell.</summary>
    Public Class Cell
        Inherits CellRange

        Friend Sub New(ByVal ws As Worksheet, ByVal address As String)
            MyBase.New(ws, address)
        End Sub

        ''' <summary>The cell's format.</summary>
        Public ReadOnly Property Style As Style
            Get
                Return New Style(R.Style)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Setting NumberFormat here changes only this cell's own format; in DevExpress, Cell.Style is
    ''' the named cell style, so a change there reaches every cell that uses that style.
    ''' </summary>
    Public Class Style
        Private ReadOnly oStyle As ExcelStyle

        Friend Sub New(ByVal st As ExcelStyle)
            oStyle = st
        End Sub

        Public WriteOnly Property NumberFormat As String
            Set(ByVal value As String)
                oStyle.Numberformat.Format = value
            End Set
        End Property
    End Class

    ''' <summary>A cell's value; ToString gives it as text, "" for an empty cell.</summary>
    Public Class CellValue
        ''' <summary>
        ''' Only ToString is offered in this stub; DevExpress's CellValue also gives the value
        ''' typed, through members such as NumericValue, TextValue and IsEmpty.
        ''' </summary>
        Private ReadOnly oValue As Object

        Friend Sub New(ByVal v As Object)
            oValue = v
        End Sub

        ''' <summary>The value to store: a CellValue's own, Nothing for DBNull.</summary>
        Friend Shared Function Plain(ByVal v As Object) As Object
            If TypeOf v Is CellValue Then Return DirectCast(v, CellValue).oValue
            If TypeOf v Is DBNull Then Return Nothing
            Return v
        End Function

        Public Overrides Function ToString() As String
            If oValue Is Nothing Then Return ""
            If TypeOf oValue Is Boolean Then Return If(CBool(oValue), "TRUE", "FALSE")
            Return Convert.ToString(oValue, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>
    ''' Its properties can only be set in this stub; DevExpress's SpreadsheetFont reads them back
    ''' too.
    ''' </summary>
    Public Class SpreadsheetFont
        Private ReadOnly oFont As ExcelFont

        Friend Sub New(ByVal f As ExcelFont)
            oFont = f
        End Sub

        Public WriteOnly Property Bold As Boolean
            Set(ByVal value As Boolean)
                oFont.Bold = value
            End Set
        End Property

        Public WriteOnly Property Italic As Boolean
            Set(ByVal value As Boolean)
                oFont.Italic = value
            End Set
        End Property

        Public WriteOnly Property Name As String
            Set(ByVal value As String)
                oFont.Name = value
            End Set
        End Property

        Public WriteOnly Property Size As Double
            Set(ByVal value As Double)
                oFont.Size = CSng(value)
            End Set
        End Property

        Public WriteOnly Property UnderlineType As UnderlineType
            Set(ByVal value As UnderlineType)
                ' Single is the only kind the stand-in offers.
                oFont.UnderLineType = ExcelUnderLineType.Single
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its properties can only be set in this stub; DevExpress's Alignment reads them back too.
    ''' </summary>
    Public Class Alignment
        Private ReadOnly oStyle As ExcelStyle

        Friend Sub New(ByVal st As ExcelStyle)
            oStyle = st
        End Sub

        Public WriteOnly Property Horizontal As SpreadsheetHorizontalAlignment
            Set(ByVal value As SpreadsheetHorizontalAlignment)
                Select Case value
                    Case SpreadsheetHorizontalAlignment.Left : oStyle.HorizontalAlignment = ExcelHorizontalAlignment.Left
                    Case SpreadsheetHorizontalAlignment.Center : oStyle.HorizontalAlignment = ExcelHorizontalAlignment.Center
                    Case SpreadsheetHorizontalAlignment.Right : oStyle.HorizontalAlignment = ExcelHorizontalAlignment.Right
                End Select
            End Set
        End Property

        Public WriteOnly Property Vertical As SpreadsheetVerticalAlignment
            Set(ByVal value As SpreadsheetVerticalAlignment)
                Select Case value
                    Case SpreadsheetVerticalAlignment.Top : oStyle.VerticalAlignment = ExcelVerticalAlignment.Top
                    Case SpreadsheetVerticalAlignment.Center : oStyle.VerticalAlignment = ExcelVerticalAlignment.Center
                    Case SpreadsheetVerticalAlignment.Bottom : oStyle.VerticalAlignment = ExcelVerticalAlignment.Bottom
                End Select
            End Set
        End Property

        Public WriteOnly Property Indent As Integer
            Set(ByVal value As Integer)
                oStyle.Indent = value
            End Set
        End Property

        Public WriteOnly Property WrapText As Boolean
            Set(ByVal value As Boolean)
                oStyle.WrapText = value
            End Set
        End Property

        Public WriteOnly Property ShrinkToFit As Boolean
            Set(ByVal value As Boolean)
                oStyle.ShrinkToFit = value
            End Set
        End Property
    End Class

    Public Class Borders
        Private ReadOnly oBorder As Border

        Friend Sub New(ByVal b As Border)
            oBorder = b
        End Sub

        ''' <summary>Outside and inside borders of every cell of the block.</summary>
        Public Sub SetAllBorders(ByVal color As System.Drawing.Color, ByVal style As BorderLineStyle)
            For Each side As ExcelBorderItem In {oBorder.Top, oBorder.Bottom, oBorder.Left, oBorder.Right}
                side.Style = ExcelBorderStyle.Thin
                side.Color.SetColor(color)
            Next
        End Sub
    End Class

    Public NotInheritable Class RangeExtensions
        Public Shared Sub AutoFitColumns(ByVal range As CellRange)
            range.AutoFitColumns()
        End Sub
    End Class
End Namespace
