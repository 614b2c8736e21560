' Stand-in for PdfFileWriter: TextBox, text of several fonts broken into lines of a given width,
' measured with iTextSharp.LGPLv2.Core's font metrics.
Imports iTextSharp.text.pdf

Namespace PdfFileWriter
    ''' <summary>
    ''' This stub's DrawStyle has only Normal, Underline and Subscript, which are all that
    ''' TextLine.Draw handles; PdfFileWriter's DrawStyle also has Superscript and Strikeout, among
    ''' other styles.
    ''' </summary>
    <Flags>
    Public Enum DrawStyle
        Normal = 0
        Underline = 1
        Subscript = 2
    End Enum

    ''' <summary>
    ''' This stub has Left, Center and FitToWidth only, and DrawText sets its alignment from these
    ''' three; PdfFileWriter's TextBoxJustify also has Right.
    ''' </summary>
    Public Enum TextBoxJustify
        Left
        Center
        FitToWidth
    End Enum

    ''' <summary>
    ''' Text laid out in lines of BoxWidth user units. A line feed ends a paragraph, whose first
    ''' line is indented by FirstLineIndent. A word that does not fit goes to the next line, unless
    ''' the line is filled less than LineBreakFactor of its width; then the word is split.
    ''' </summary>
    Public Class TextBox
        Private ReadOnly dBoxWidth As Double
        Private ReadOnly dIndent As Double
        Private ReadOnly dBreakFactor As Double
        Private ReadOnly oRuns As New List(Of TextRun)
        Private oLines As List(Of TextLine)

        Public Sub New(ByVal boxWidth As Double, Optional ByVal firstLineIndent As Double = 0.0, Optional ByVal lineBreakFactor As Double = 0.5)
            dBoxWidth = boxWidth
            dIndent = firstLineIndent
            dBreakFactor = lineBreakFactor
        End Sub

        Public Sub AddText(ByVal font As PdfFont, ByVal fontSize As Double, ByVal text As String)
            AddText(font, fontSize, DrawStyle.Normal, text)
        End Sub

        Public Sub AddText(ByVal font As PdfFont, ByVal fontSize As Double, ByVal style As DrawStyle, ByVal text As String)
            oRuns.Add(New TextRun(font, fontSize, style, If(text, "")))
            oLines = Nothing
        End Sub

        ''' <summary>Height of all lines, in user units, without extra line or paragraph space.</summary>
        Public ReadOnly Property BoxHeight As Double
            Get
                If oRuns.Count = 0 Then Return 0.0
                Return Lines().Sum(Function(l) l.LineSpacing) / oRuns(0).Font.ScaleFactor
            End Get
        End Property

        Friend ReadOnly Property BoxWidth As Double
            Get
                Return dBoxWidth
            End Get
        End Property

        ''' <summary>The lines, measured in points.</summary>
        Friend Function Lines() As List(Of TextLine)
            If oLines IsNot Nothing Then Return oLines
            oLines = New List(Of TextLine)
            If oRuns.Count = 0 Then Return oLines
            Dim scale As Double = oRuns(0).Font.ScaleFactor
            Dim fullWidth As Double = dBoxWidth * scale
            Dim line As New TextLine(dIndent * scale, oRuns(0))

            For Each run As TextRun In oRuns
                Dim paras() As String = run.Text.Replace(vbCr, "").Split(ChrW(10))
                For p As Integer = 0 To paras.Length - 1
                    If p > 0 Then
                        line.ParagraphEnd = True
                        oLines.Add(line)
                        line = New TextLine(dIndent * scale, run)
                    End If
                    For Each token As String In Text.RegularExpressions.Regex.Split(paras(p), "( )")
                        If token = "" Then Continue For
                        Dim w As Double = run.Width(token)
                        If token = " " Then
                            ' Spaces at the start of a line are dropped.
                            If line.Width > 0 Then line.Add(run, token, w)
                            Continue For
                        End If
                        Dim avail As Double = fullWidth - line.Indent
                        If line.Width + w <= avail Then
                            line.Add(run, token, w)
                            Continue For
                        End If
                        If line.Width > 0 AndAlso line.Width >= dBreakFactor * avail Then
                            line.TrimEnd()
                            oLines.Add(line)
                            line = New TextLine(0, run)
                            avail = fullWidth
                            If w <= avail Then
                                line.Add(run, token, w)
                                Continue For
                            End If
                        End If
                        ' The word is split: each piece fills the rest of a line.
                        Dim rest As String = token
                        Do While rest <> ""
                            Dim n As Integer = 0
                            Do While n < rest.Length AndAlso line.Width + run.Width(rest.Substring(0, n + 1)) <= avail
                                n += 1
                            Loop
                            If n = 0 AndAlso line.Width = 0 Then n = 1
                            If n > 0 Then
                                line.Add(run, rest.Substring(0, n), run.Width(rest.Substring(0, n)))
                                rest = rest.Substring(n)
                            End If
                            If rest <> "" Then
                                line.TrimEnd()
                                oLines.Add(line)
                                line = New TextLine(0, run)
                                avail = fullWidth
                            End If
                        Loop
                    Next
                Next
            Next
            ' Text that ends with a line feed leaves no empty last line.
            If line.Width > 0 OrElse oLines.Count = 0 Then
                line.ParagraphEnd = True
                oLines.Add(line)
            End If
            Return oLines
        End Function
    End Class

    ''' <summary>Text added with one font, size and style.</summary>
    Friend Class TextRun
        Friend ReadOnly Font As PdfFont
        Friend ReadOnly Size As Double
        Friend ReadOnly Style As DrawStyle
        Friend ReadOnly Text As String

        Friend Sub New(ByVal f As PdfFont, ByVal fontSize As Double, ByVal st As DrawStyle, ByVal s As String)
            Font = f
            Size = fontSize
            Style = st
            Text = s
        End Sub

        ''' <summary>Subscript is drawn smaller and lowered.</summary>
        Friend ReadOnly Property DrawSize As Double
            Get
                Return If((Style And DrawStyle.Subscript) <> 0, Size * 0.7, Size)
            End Get
        End Property

        Friend Function Width(ByVal s As String) As Double
            Return Font.TextWidth(DrawSize, s)
        End Function
    End Class

    ''' <summary>A laid-out line: pieces of runs, with its width and spacing in points.</summary>
    Friend Class TextLine
        Friend ReadOnly Indent As Double
        Friend ReadOnly Pieces As New List(Of KeyValuePair(Of TextRun, String))
        Friend Width As Double
        Friend Ascent As Double
        Friend LineSpacing As Double
        Friend ParagraphEnd As Boolean

        Friend Sub New(ByVal lineIndent As Double, ByVal run As TextRun)
            Indent = lineIndent
            Ascent = run.Font.Ascent(run.Size)
            LineSpacing = run.Font.LineSpacing(run.Size)
        End Sub

        Friend Sub Add(ByVal run As TextRun, ByVal s As String, ByVal w As Double)
            If Pieces.Count > 0 AndAlso Pieces(Pieces.Count - 1).Key Is run Then
                Pieces(Pieces.Count - 1) = New KeyValuePair(Of TextRun, String)(run, Pieces(Pieces.Count - 1).Value & s)
            Else
                Pieces.Add(New KeyValuePair(Of TextRun, String)(run, s))
            End If
            Width += w
            Ascent = Math.Max(Ascent, run.Font.Ascent(run.Size))
            LineSpacing = Math.Max(LineSpacing, run.Font.LineSpacing(run.Size))
        End Sub

        Friend Sub TrimEnd()
            Do While Pieces.Count > 0 AndAlso Pieces(Pieces.Count - 1).Value.EndsWith(" ")
                Dim last As KeyValuePair(Of TextRun, String) = Pieces(Pieces.Count - 1)
                Width -= last.Key.Width(" ")
                If last.Value.Length = 1 Then
                    Pieces.RemoveAt(Pieces.Count - 1)
                Else
                    Pieces(Pieces.Count - 1) = New KeyValuePair(Of TextRun, String)(last.Key, last.Value.Substring(0, last.Value.Length - 1))
                End If
            Loop
        End Sub

        Friend ReadOnly Property SpaceCount As Integer
            Get
                Return Pieces.Sum(Function(p) p.Value.Count(Function(c) c = " "c))
            End Get
        End Property

        ''' <summary>Draws the line with its baseline at (x, y) points, widening each space by wordSpace.</summary>
        Friend Sub Draw(ByVal cb As PdfContentByte, ByVal x As Double, ByVal y As Double, ByVal wordSpace As Double)
            For Each p As KeyValuePair(Of TextRun, String) In Pieces
                Dim run As TextRun = p.Key
                Dim rise As Double = If((run.Style And DrawStyle.Subscript) <> 0, -run.Size * 0.15, 0.0)
                cb.BeginText()
                cb.SetFontAndSize(run.Font.Font, CSng(run.DrawSize))
                cb.SetWordSpacing(CSng(wordSpace))
                cb.SetTextRise(CSng(rise))
                cb.SetTextMatrix(CSng(x), CSng(y))
                cb.ShowText(p.Value)
                cb.EndText()
                Dim w As Double = run.Width(p.Value) + wordSpace * p.Value.Count(Function(c) c = " "c)
                If (run.Style And DrawStyle.Underline) <> 0 Then
                    cb.SetLineWidth(CSng(run.Size * 0.05))
                    cb.MoveTo(CSng(x), CSng(y + rise - run.Size * 0.1))
                    cb.LineTo(CSng(x + w), CSng(y + rise - run.Size * 0.1))
                    cb.Stroke()
                End If
                x += w
            Next
        End Sub
    End Class
End Namespace
