' Stand-in for Telerik UI for WinForms: RadSplitContainer and SplitPanel, built on a stock Panel
' that lays its SplitPanels side by side (or stacked) with draggable gaps between them.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    ''' <summary>How a split panel's length differs from an even share, as a fraction of the length the panels share.</summary>
    Public Class SplitPanelSizeInfo
        Private ReadOnly _owner As SplitPanel
        Private _autoSizeScale As SizeF

        Friend Sub New(owner As SplitPanel)
            _owner = owner
        End Sub

        Public Property AutoSizeScale As SizeF
            Get
                Return _autoSizeScale
            End Get
            Set(value As SizeF)
                _autoSizeScale = value
                _owner.Parent?.PerformLayout()
            End Set
        End Property

        ''' <summary>The designer's pixel form of the same offset; the layout follows AutoSizeScale.</summary>
        Public Property SplitterCorrection As Size
    End Class

    Public Class SplitPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            RootElement = New RootRadElement(Me)
            SizeInfo = New SplitPanelSizeInfo(Me)
        End Sub

        Public ReadOnly Property RootElement As RootRadElement
        Public ReadOnly Property SizeInfo As SplitPanelSizeInfo

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>
    ''' Orientation Vertical (the default) puts the panels left to right, Horizontal top to bottom.
    ''' Each visible panel gets an even share of the length plus its AutoSizeScale times that length;
    ''' the last takes the rest. Dragging a gap moves share from one neighbour to the other.
    ''' </summary>
    Public Class RadSplitContainer
        Inherits Panel
        Implements ISupportInitialize

        Private _orientation As Orientation = Orientation.Vertical
        Private _splitterWidth As Integer = 4
        Private _dragIndex As Integer = -1
        Private _dragFrom As Integer

        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub

        Public ReadOnly Property RootElement As RootRadElement

        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                PerformLayout()
            End Set
        End Property

        Public Property SplitterWidth As Integer
            Get
                Return _splitterWidth
            End Get
            Set(value As Integer)
                _splitterWidth = value
                PerformLayout()
            End Set
        End Property

        Private ReadOnly Property IsVertical As Boolean
            Get
                Return _orientation = Orientation.Vertical
            End Get
        End Property

        Private Function Panels() As List(Of SplitPanel)
            Return Controls.OfType(Of SplitPanel)().Where(Function(p) p.Visible).ToList()
        End Function

        Private Function Share(count As Integer) As Double
            Dim length As Integer = If(IsVertical, ClientSize.Width, ClientSize.Height)
            Return Math.Max(1, length - _splitterWidth * (count - 1)) / count
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim ps As List(Of SplitPanel) = Panels()
            If ps.Count = 0 Then Return
            Dim length As Integer = If(IsVertical, ClientSize.Width, ClientSize.Height)
            Dim across As Integer = If(IsVertical, ClientSize.Height, ClientSize.Width)
            Dim even As Double = Share(ps.Count)
            Dim pos As Integer = 0
            For i As Integer = 0 To ps.Count - 1
                Dim scale As Single = If(IsVertical, ps(i).SizeInfo.AutoSizeScale.Width, ps(i).SizeInfo.AutoSizeScale.Height)
                Dim len As Integer = If(i = ps.Count - 1, length - pos, CInt(even * (1 + scale * ps.Count)))
                len = Math.Max(0, Math.Min(len, length - pos))
                ps(i).Bounds = If(IsVertical, New Rectangle(pos, 0, len, across), New Rectangle(0, pos, across, len))
                pos += len + _splitterWidth
            Next
        End Sub

        ''' <summary>The gap under the point: the index of the panel before it, or -1.</summary>
        Private Function GapAt(pt As Point) As Integer
            Dim ps As List(Of SplitPanel) = Panels()
            Dim at As Integer = If(IsVertical, pt.X, pt.Y)
            For i As Integer = 0 To ps.Count - 2
                Dim gapStart As Integer = If(IsVertical, ps(i).Right, ps(i).Bottom)
                If at >= gapStart AndAlso at < gapStart + _splitterWidth Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _dragIndex = GapAt(e.Location)
            _dragFrom = If(IsVertical, e.X, e.Y)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim gap As Integer = If(_dragIndex >= 0, _dragIndex, GapAt(e.Location))
            Cursor = If(gap < 0, Cursors.Default, If(IsVertical, Cursors.VSplit, Cursors.HSplit))
            If _dragIndex < 0 Then Return
            Dim ps As List(Of SplitPanel) = Panels()
            Dim at As Integer = If(IsVertical, e.X, e.Y)
            Dim delta As Single = CSng((at - _dragFrom) / (Share(ps.Count) * ps.Count))
            _dragFrom = at
            Shift(ps(_dragIndex), delta)
            Shift(ps(_dragIndex + 1), -delta)
            PerformLayout()
        End Sub

        Private Sub Shift(p As SplitPanel, delta As Single)
            Dim s As SizeF = p.SizeInfo.AutoSizeScale
            p.SizeInfo.AutoSizeScale = If(IsVertical, New SizeF(s.Width + delta, s.Height), New SizeF(s.Width, s.Height + delta))
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragIndex = -1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

End Namespace
