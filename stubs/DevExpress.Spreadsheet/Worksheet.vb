' Stand-in for the DevExpress spreadsheet engine: Worksheet, its rows, page breaks, print view and
' named shapes, built on EPPlus 4.5.3.3.
Imports OfficeOpenXml
Imports OfficeOpenXml.Drawing

Namespace DevExpress.Spreadsheet
    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        ''' <summary>The EPPlus sheet; CopyFrom puts a fresh copy in its place.</summary>
        Friend Sheet As ExcelWorksheet

        Friend Sub New(ByVal wb As Workbook, ByVal ws As ExcelWorksheet)
            Book = wb
            Sheet = ws
        End Sub

        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(ByVal value As String)
                Sheet.Name = value
            End Set
        End Property

        ''' <summary>Zero-based position in the workbook.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return Book.Worksheets.IndexOf(Me)
            End Get
        End Property

        ''' <summary>A cell or block by A1 address ("B5", "B5:E5", "G:G").</summary>
        Public ReadOnly Property Range(ByVal address As String) As CellRange
            Get
                Return New CellRange(Me, address)
            End Get
        End Property

        Public ReadOnly Property Cells(ByVal address As String) As Cell
            Get
                Return New Cell(Me, address)
            End Get
        End Property

        Public ReadOnly Property Rows As RowCollection
            Get
                Return New RowCollection(Me)
            End Get
        End Property

        Public ReadOnly Property HorizontalPageBreaks As PageBreaksCollection
            Get
                Return New PageBreaksCollection(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveView As WorksheetView
            Get
                Return New WorksheetView(Me)
            End Get
        End Property

        ''' <summary>The sheet's drawn shapes (text boxes, rectangles ...).</summary>
        Public ReadOnly Property Shapes As List(Of Shape)
            Get
                Return Sheet.Drawings.OfType(Of ExcelShape)().Select(Function(d) New Shape(d)).ToList()
            End Get
        End Property

        ''' <summary>In the workbook's Unit.</summary>
        Public WriteOnly Property DefaultRowHeight As Double
            Set(ByVal value As Double)
                Sheet.DefaultRowHeight = Book.ToPoints(value)
            End Set
        End Property

        Public Sub Calculate()
            Sheet.Calculate()
        End Sub

        ''' <summary>From the first to the last cell that holds a value, formula or format.</summary>
        Public Function GetUsedRange() As CellRange
            Return New CellRange(Me, If(Sheet.Dimension Is Nothing, "A1", Sheet.Dimension.Address))
        End Function

        ''' <summary>Makes this sheet a copy of source (cells, formats, merges, shapes, print settings), keeping its name and place.</summary>
        Public Sub CopyFrom(ByVal source As Worksheet)
            Dim sheets As ExcelWorksheets = Book.Package.Workbook.Worksheets
            Dim sName As String = Sheet.Name
            Dim pos As Integer = Index
            sheets.Delete(Sheet)
            Sheet = sheets.Add(sName, source.Sheet)
            If pos < Book.Worksheets.Count - 1 Then sheets.MoveBefore(sName, Book.Worksheets(pos + 1).Name)
        End Sub
    End Class

    ''' <summary>Rows by zero-based index, or by the heading number as text ("4").</summary>
    Public Class RowCollection
        Private ReadOnly oSheet As Worksheet

        Friend Sub New(ByVal ws As Worksheet)
            oSheet = ws
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return New Row(oSheet, index + 1)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal heading As String) As Row
            Get
                Return New Row(oSheet, Integer.Parse(heading.Trim()))
            End Get
        End Property

        ''' <summary>Deletes count rows from the zero-based index; rows below move up and formulas follow.</summary>
        Public Sub Remove(ByVal index As Integer, ByVal count As Integer)
            oSheet.Sheet.DeleteRow(index + 1, count)
        End Sub
    End Class

    ''' <summary>A whole row.</summary>
    Public Class Row
        Inherits CellRange

        Private ReadOnly iRow As Integer

        Friend Sub New(ByVal ws As Worksheet, ByVal rowNo As Integer)
            MyBase.New(ws, rowNo & ":" & rowNo)
            iRow = rowNo
        End Sub

        ''' <summary>Copies the source row's cells (values, formulas moved along, formats, merges) and height.</summary>
        Public Sub CopyFrom(ByVal source As Row)
            Dim src As ExcelWorksheet = source.Owner.Sheet
            Dim lastCol As Integer = If(src.Dimension Is Nothing, 1, src.Dimension.End.Column)
            src.Cells(source.iRow, 1, source.iRow, lastCol).Copy(Owner.Sheet.Cells(iRow, 1, iRow, lastCol))
            If src.Row(source.iRow).CustomHeight Then Owner.Sheet.Row(iRow).Height = src.Row(source.iRow).Height
        End Sub
    End Class

    Public Class PageBreaksCollection
        Private ReadOnly oSheet As Worksheet

        Friend Sub New(ByVal ws As Worksheet)
            oSheet = ws
        End Sub

        ''' <summary>A page break above the row of the zero-based index.</summary>
        Public Sub Add(ByVal index As Integer)
            If index > 0 Then oSheet.Sheet.Row(index).PageBreak = True
        End Sub
    End Class

    ''' <summary>The sheet's print settings.</summary>
    Public Class WorksheetView
        Private ReadOnly oSheet As Worksheet

        Friend Sub New(ByVal ws As Worksheet)
            oSheet = ws
        End Sub

        Public WriteOnly Property PaperKind As System.Drawing.Printing.PaperKind
            Set(ByVal value As System.Drawing.Printing.PaperKind)
                ' Both enumerations use the Windows paper numbers (A4 = 9).
                oSheet.Sheet.PrinterSettings.PaperSize = CType(CInt(value), ePaperSize)
            End Set
        End Property
    End Class

    Public Class Shape
        Private ReadOnly oShape As ExcelShape

        Friend Sub New(ByVal shp As ExcelShape)
            oShape = shp
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return oShape.Name
            End Get
        End Property

        Public ReadOnly Property ShapeText As ShapeText
            Get
                Return New ShapeText(oShape)
            End Get
        End Property
    End Class

    Public Class ShapeText
        Private ReadOnly oShape As ExcelShape

        Friend Sub New(ByVal shp As ExcelShape)
            oShape = shp
        End Sub

        Public Function Characters() As ShapeTextCharacters
            Return New ShapeTextCharacters(oShape)
        End Function
    End Class

    Public Class ShapeTextCharacters
        Private ReadOnly oShape As ExcelShape

        Friend Sub New(ByVal shp As ExcelShape)
            oShape = shp
        End Sub

        Public WriteOnly Property Text As String
            Set(ByVal value As String)
                oShape.Text = value
            End Set
        End Property
    End Class
End Namespace
