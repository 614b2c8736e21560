' Stand-in for Telerik UI for WinForms: RadForm, RadPanel, RadGroupBox, RadLabel, RadTextBoxControl
' and RadCollapsiblePanel, built on the stock Form, Panel, GroupBox, Label and TextBox.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize

        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub

        Public ReadOnly Property RootElement As RootRadElement
        Public Property EnableAnalytics As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A panel that shows its Text at TextAlignment.</summary>
    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize

        Private _textAlignment As ContentAlignment = ContentAlignment.MiddleLeft

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property TextAlignment As ContentAlignment
            Get
                Return _textAlignment
            End Get
            Set(value As ContentAlignment)
                _textAlignment = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If String.IsNullOrEmpty(Text) Then Return
            Dim flags As TextFormatFlags = TextFormatFlags.WordBreak
            Select Case _textAlignment
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            Select Case _textAlignment
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    flags = flags Or TextFormatFlags.VerticalCenter
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Bottom
            End Select
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, flags)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    Public Class RadGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property HeaderText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A label that sizes itself to its text, as the original does by default.</summary>
    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize

        Public Sub New()
            AutoSize = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    Public Class RadTextBoxControl
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>
    ''' A panel with a header button over its PanelContainer; the button folds the panel down to
    ''' the header and opens it again (raising Expanded).
    ''' </summary>
    Public Class RadCollapsiblePanel
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _header As New Button With {.Dock = DockStyle.Top, .Height = 27, .TextAlign = ContentAlignment.MiddleLeft}
        Private _expandedHeight As Integer

        Public ReadOnly Property PanelContainer As New Panel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property IsExpanded As Boolean = True

        Public Event Expanded As EventHandler

        Public Sub New()
            Controls.Add(PanelContainer)
            Controls.Add(_header)
            AddHandler _header.Click, Sub(s, e) ToggleExpandCollapse()
        End Sub

        Public Property HeaderText As String
            Get
                Return _header.Text
            End Get
            Set(value As String)
                _header.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Only expanding raises an event here, and it is raised after the change; Telerik's panel
        ''' also raises Expanding beforehand, and Collapsing and Collapsed when it folds.
        ''' </summary>
        Public Sub ToggleExpandCollapse()
            If _IsExpanded Then
                _expandedHeight = Height
                PanelContainer.Visible = False
                Height = _header.Height
                _IsExpanded = False
            Else
                Height = _expandedHeight
                PanelContainer.Visible = True
                _IsExpanded = True
                RaiseEvent Expanded(Me, EventArgs.Empty)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

End Namespace
