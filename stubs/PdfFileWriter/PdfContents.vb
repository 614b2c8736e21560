' Stand-in for PdfFileWriter: PdfContents, the drawing of one page (graphics state, translation,
' text boxes), replayed onto iTextSharp.LGPLv2.Core's page content when the file is created.
Imports iTextSharp.text.pdf

Namespace PdfFileWriter
    Public Class PdfContents
        Private ReadOnly oPage As PdfPage
        Private ReadOnly oOps As New List(Of Action(Of PdfContentByte))

        Public Sub New(ByVal page As PdfPage)
            oPage = page
            page.Contents.Add(Me)
        End Sub

        Friend Sub Draw(ByVal cb As PdfContentByte)
            For Each op As Action(Of PdfContentByte) In oOps
                op(cb)
            Next
        End Sub

        Public Sub SaveGraphicsState()
            oOps.Add(Sub(cb) cb.SaveState())
        End Sub

        Public Sub RestoreGraphicsState()
            oOps.Add(Sub(cb) cb.RestoreState())
        End Sub

        ''' <summary>Moves the origin by (x, y) user units.</summary>
        Public Sub Translate(ByVal x As Double, ByVal y As Double)
            Dim s As Double = oPage.Document.ScaleFactor
            oOps.Add(Sub(cb) cb.ConcatCtm(1, 0, 0, 1, CSng(x * s), CSng(y * s)))
        End Sub

        ''' <summary>
        ''' Draws the box's lines from lineNo on, the first line's top at posYTop, going down while
        ''' a line stays above posYBottom (user units). posYTop is moved below the last line drawn.
        ''' Returns the number of the next line to draw, the box's line count when all are drawn.
        ''' The page argument only takes the box's web links, which these boxes don't have.
        ''' </summary>
        Public Function DrawText(ByVal posX As Double, ByRef posYTop As Double, ByVal posYBottom As Double,
                                 ByVal lineNo As Integer, ByVal lineExtraSpace As Double, ByVal paragraphExtraSpace As Double,
                                 ByVal justify As TextBoxJustify, ByVal box As TextBox, Optional ByVal page As PdfPage = Nothing) As Integer
            Dim s As Double = oPage.Document.ScaleFactor
            Dim lines As List(Of TextLine) = box.Lines()
            Dim y As Double = posYTop
            For i As Integer = lineNo To lines.Count - 1
                Dim ln As TextLine = lines(i)
                If y - ln.LineSpacing / s < posYBottom Then
                    posYTop = y
                    Return i
                End If
                Dim x As Double = posX * s + ln.Indent
                Dim wordSpace As Double = 0.0
                Dim free As Double = box.BoxWidth * s - ln.Indent - ln.Width
                If justify = TextBoxJustify.Center Then
                    x += free / 2
                ElseIf justify = TextBoxJustify.FitToWidth AndAlso Not ln.ParagraphEnd AndAlso ln.SpaceCount > 0 Then
                    wordSpace = free / ln.SpaceCount
                End If
                Dim baseY As Double = y * s - ln.Ascent
                oOps.Add(Sub(cb) ln.Draw(cb, x, baseY, wordSpace))
                y -= ln.LineSpacing / s + lineExtraSpace
                If ln.ParagraphEnd Then y -= paragraphExtraSpace
            Next
            posYTop = y
            Return lines.Count
        End Function
    End Class
End Namespace
