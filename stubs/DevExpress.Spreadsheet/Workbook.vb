' Stand-in for the DevExpress spreadsheet engine: Workbook and its sheet collection, built on EPPlus
' 4.5.3.3 (loads, calculates and saves real .xlsx files).
Imports OfficeOpenXml

Namespace DevExpress.Office
    Public Enum DocumentUnit
        ''' <summary>1/300 inch, the default.</summary>
        Document
        Point
    End Enum
End Namespace

Namespace DevExpress.XtraPrinting
    ''' <summary>Options of ExportToPdf; the plain export below takes none of them.</summary>
    Public Class PdfExportOptions
    End Class
End Namespace

Namespace DevExpress.Spreadsheet
    Public Class DocumentSettings
        ''' <summary>When set, formulas are written in R1C1 notation (R[-1]C, RC[-2] ...).</summary>
        Public Property R1C1ReferenceStyle As Boolean
    End Class

    ''' <summary>
    ''' A workbook held in an EPPlus package. A new one has one empty sheet, "Sheet1"; formulas are
    ''' calculated on Calculate, on reading a formula cell's Value, before saving and before export.
    ''' </summary>
    Public Class Workbook
        Friend Package As ExcelPackage
        Private ReadOnly oSheets As WorksheetCollection

        Public ReadOnly Property DocumentSettings As New DocumentSettings
        ''' <summary>The unit of DefaultRowHeight and ColumnWidth.</summary>
        Public Property Unit As DevExpress.Office.DocumentUnit = DevExpress.Office.DocumentUnit.Document

        Public Sub New()
            Package = New ExcelPackage()
            Package.Workbook.Worksheets.Add("Sheet1")
            oSheets = New WorksheetCollection(Me)
        End Sub

        Public ReadOnly Property Worksheets As WorksheetCollection
            Get
                Return oSheets
            End Get
        End Property

        Public ReadOnly Property Sheets As WorksheetCollection
            Get
                Return oSheets
            End Get
        End Property

        Public Sub LoadDocument(ByVal fileName As String)
            Dim pkg As New ExcelPackage()
            Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                pkg.Load(fs)
            End Using
            Package.Dispose()
            Package = pkg
            oSheets.Reload()
        End Sub

        ''' <summary>Saves as .xlsx with every formula's value calculated.</summary>
        Public Sub SaveDocument(ByVal fileName As String)
            Calculate()
            Package.SaveAs(New IO.FileInfo(fileName))
        End Sub

        Public Sub Calculate()
            Package.Workbook.Calculate()
        End Sub

        Public Sub Dispose()
            Package.Dispose()
        End Sub

        ''' <summary>Writes every visible sheet's used cells, calculated, as tables into a PDF.</summary>
        Public Sub ExportToPdf(ByVal fileName As String)
            PdfExport.Write(Me, fileName, Nothing)
        End Sub

        ''' <summary>Writes the named sheets only.</summary>
        Public Sub ExportToPdf(ByVal fileName As String, ByVal options As DevExpress.XtraPrinting.PdfExportOptions, ParamArray sheetNames() As String)
            PdfExport.Write(Me, fileName, sheetNames)
        End Sub

        ''' <summary>A length given in Unit, in points.</summary>
        Friend Function ToPoints(ByVal value As Double) As Double
            Return If(Unit = DevExpress.Office.DocumentUnit.Point, value, value * 72.0 / 300.0)
        End Function
    End Class

    ''' <summary>The workbook's sheets, in tab order; both Sheets and Worksheets.</summary>
    Public Class WorksheetCollection
        Implements IEnumerable(Of Worksheet)

        Private ReadOnly oBook As Workbook
        Private ReadOnly oList As New List(Of Worksheet)

        Friend Sub New(ByVal book As Workbook)
            oBook = book
            Reload()
        End Sub

        Friend Sub Reload()
            oList.Clear()
            For Each ws As ExcelWorksheet In oBook.Package.Workbook.Worksheets
                oList.Add(New Worksheet(oBook, ws))
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return oList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Worksheet
            Get
                Dim ws As Worksheet = oList.Find(Function(w) String.Equals(w.Name, name, StringComparison.OrdinalIgnoreCase))
                If ws Is Nothing Then Throw New ArgumentException("No worksheet is named '" & name & "'.", NameOf(name))
                Return ws
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return oList.Count
            End Get
        End Property

        Friend Function IndexOf(ByVal ws As Worksheet) As Integer
            Return oList.IndexOf(ws)
        End Function

        ''' <summary>Adds an empty sheet at the end.</summary>
        Public Function Add(ByVal name As String) As Worksheet
            Dim ws As New Worksheet(oBook, oBook.Package.Workbook.Worksheets.Add(name))
            oList.Add(ws)
            Return ws
        End Function

        Public Sub Remove(ByVal ws As Worksheet)
            oBook.Package.Workbook.Worksheets.Delete(ws.Sheet)
            oList.Remove(ws)
        End Sub

        ''' <summary>The sheet shown and selected when the file opens.</summary>
        Public WriteOnly Property ActiveWorksheet As Worksheet
            Set(ByVal value As Worksheet)
                For Each ws As Worksheet In oList
                    ws.Sheet.View.TabSelected = (ws Is value)
                Next
                oBook.Package.Workbook.View.ActiveTab = oList.IndexOf(value)
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Worksheet) Implements IEnumerable(Of Worksheet).GetEnumerator
            Return oList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return oList.GetEnumerator()
        End Function
    End Class
End Namespace
