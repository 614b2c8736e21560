' Stand-in for PdfFileWriter: a PDF document of pages drawn in user units, written by CreateFile,
' built on iTextSharp.LGPLv2.Core.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace PdfFileWriter
    Public Enum PaperType
        A4
    End Enum

    Public Enum UnitOfMeasure
        Inch
    End Enum

    ''' <summary>
    ''' Collects the pages and the document properties; CreateFile writes them all to FileName.
    ''' </summary>
    Public Class PdfDocument
        ''' <summary>When set, the page contents are written uncompressed, to be read as text.</summary>
        Public Debug As Boolean

        Friend ReadOnly ScaleFactor As Double
        Friend ReadOnly PageSize As Rectangle
        Friend ReadOnly Pages As New List(Of PdfPage)
        Friend Title As String, Author As String, Keywords As String, Subject As String
        Private ReadOnly sFileName As String

        Public Sub New(ByVal paper As PaperType, ByVal landscape As Boolean, ByVal unit As UnitOfMeasure, ByVal fileName As String)
            ' Points per user unit (one inch is 72 points).
            ScaleFactor = 72.0
            PageSize = If(landscape, iTextSharp.text.PageSize.A4.Rotate(), iTextSharp.text.PageSize.A4)
            sFileName = fileName
        End Sub

        Public Sub CreateFile()
            Using fs As New IO.FileStream(sFileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim doc As New Document(PageSize, 0, 0, 0, 0)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                If Debug Then writer.CompressionLevel = PdfStream.NO_COMPRESSION
                If Title IsNot Nothing Then doc.AddTitle(Title)
                If Author IsNot Nothing Then doc.AddAuthor(Author)
                If Keywords IsNot Nothing Then doc.AddKeywords(Keywords)
                If Subject IsNot Nothing Then doc.AddSubject(Subject)
                doc.Open()
                For p As Integer = 0 To Pages.Count - 1
                    If p > 0 Then doc.NewPage()
                    writer.PageEmpty = False
                    For Each c As PdfContents In Pages(p).Contents
                        c.Draw(writer.DirectContent)
                    Next
                Next
                doc.Close()
            End Using
        End Sub

        ''' <summary>Frees the pages drawn so far; no file is open before CreateFile, which closes its own.</summary>
        Public Sub Dispose()
            Pages.Clear()
        End Sub
    End Class

    ''' <summary>The document properties written into the PDF's info dictionary.</summary>
    Public Class PdfInfo
        Private ReadOnly oDoc As PdfDocument

        Private Sub New(ByVal doc As PdfDocument)
            oDoc = doc
        End Sub

        Public Shared Function CreatePdfInfo(ByVal doc As PdfDocument) As PdfInfo
            Return New PdfInfo(doc)
        End Function

        Public Sub Title(ByVal text As String)
            oDoc.Title = text
        End Sub

        Public Sub Author(ByVal text As String)
            oDoc.Author = text
        End Sub

        Public Sub Keywords(ByVal text As String)
            oDoc.Keywords = text
        End Sub

        Public Sub Subject(ByVal text As String)
            oDoc.Subject = text
        End Sub
    End Class

    ''' <summary>A page, added to the end of the document.</summary>
    Public Class PdfPage
        Friend ReadOnly Document As PdfDocument
        Friend ReadOnly Contents As New List(Of PdfContents)

        Public Sub New(ByVal doc As PdfDocument)
            Document = doc
            doc.Pages.Add(Me)
        End Sub
    End Class

    ''' <summary>
    ''' A font of the document. The fonts the files name (Arial and the legacy Tamil font) are drawn
    ''' with the PDF's standard Helvetica, which has Arial's widths; nothing is embedded.
    ''' </summary>
    Public Class PdfFont
        Friend ReadOnly Font As BaseFont
        Friend ReadOnly ScaleFactor As Double

        Private Sub New(ByVal doc As PdfDocument, ByVal baseName As String)
            Font = BaseFont.CreateFont(baseName, BaseFont.CP1252, BaseFont.NOT_EMBEDDED)
            ScaleFactor = doc.ScaleFactor
        End Sub

        Public Shared Function CreatePdfFont(ByVal doc As PdfDocument, ByVal fontFamilyName As String, ByVal style As FontStyle, ByVal embed As Boolean) As PdfFont
            Dim bold As Boolean = (style And FontStyle.Bold) <> 0
            Dim italic As Boolean = (style And FontStyle.Italic) <> 0
            Dim name As String
            If bold AndAlso italic Then
                name = BaseFont.HELVETICA_BOLDOBLIQUE
            ElseIf bold Then
                name = BaseFont.HELVETICA_BOLD
            ElseIf italic Then
                name = BaseFont.HELVETICA_OBLIQUE
            Else
                name = BaseFont.HELVETICA
            End If
            Return New PdfFont(doc, name)
        End Function

        ''' <summary>Width of the text in points.</summary>
        Friend Function TextWidth(ByVal size As Double, ByVal text As String) As Double
            Return Font.GetWidthPoint(text, CSng(size))
        End Function

        ''' <summary>Baseline distance from the top of a line, in points (Arial's ascent).</summary>
        Friend Function Ascent(ByVal size As Double) As Double
            Return size * 0.905
        End Function

        ''' <summary>Distance between two lines' baselines, in points (Arial's line spacing).</summary>
        Friend Function LineSpacing(ByVal size As Double) As Double
            Return size * 1.15
        End Function
    End Class
End Namespace
