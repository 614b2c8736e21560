' Stand-in for DevComponents Editors: the shared part of IntegerInput and DoubleInput, built on the stock TextBox.
' The value follows the typed text at once (raising ValueChanged), is held to MinValue..MaxValue when set or on
' leaving the box, is shown with DisplayFormat, and steps by Increment with the Up and Down keys.
Imports System.ComponentModel
Imports System.Globalization
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    Public MustInherit Class NumericInputBase
        Inherits TextBox
        Implements ISupportInitialize

        Private ReadOnly bWhole As Boolean
        Private dValue As Double
        Private dMin As Double
        Private dMax As Double
        Private dStep As Double = 1
        Private sFormat As String = ""
        Private bEmpty As Boolean = True
        Private bAllowEmpty As Boolean = True
        Private bShowing As Boolean
        Private bInit As Boolean

        Public Event ValueChanged As EventHandler

        Protected Sub New(bWholeNumbers As Boolean, dMinimum As Double, dMaximum As Double)
            bWhole = bWholeNumbers
            dMin = dMinimum
            dMax = dMaximum
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings()
        ''' <summary>
        ''' Only stored in this stub; DevComponents highlights the box while it has the input focus
        ''' when this is True.
        ''' </summary>
        Public Property FocusHighlightEnabled As Boolean
        ''' <summary>
        ''' Only stored in this stub, which shows no spin buttons; DevComponents shows up and down
        ''' buttons beside the value when this is True.
        ''' </summary>
        Public Property ShowUpDown As Boolean

        ' An empty box (value 0) is shown blank while this is True; False shows the number.
        Public Property AllowEmptyState As Boolean
            Get
                Return bAllowEmpty
            End Get
            Set(value As Boolean)
                bAllowEmpty = value
                If Not value AndAlso bEmpty Then SetNumber(dValue)
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return sFormat
            End Get
            Set(value As String)
                sFormat = If(value, "")
                If Not bEmpty Then ShowNumber()
            End Set
        End Property

        Public Property IsInputReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = value
            End Set
        End Property

        Protected Property Number As Double
            Get
                Return dValue
            End Get
            Set(value As Double)
                SetNumber(value)
            End Set
        End Property

        Protected Property NumberMin As Double
            Get
                Return dMin
            End Get
            Set(value As Double)
                dMin = value
                If Not bEmpty Then SetNumber(dValue)
            End Set
        End Property

        Protected Property NumberMax As Double
            Get
                Return dMax
            End Get
            Set(value As Double)
                dMax = value
                If Not bEmpty Then SetNumber(dValue)
            End Set
        End Property

        Protected Property NumberStep As Double
            Get
                Return dStep
            End Get
            Set(value As Double)
                dStep = value
            End Set
        End Property

        Protected Overridable Sub OnValueChanged(e As EventArgs)
            RaiseEvent ValueChanged(Me, e)
        End Sub

        Private Sub SetNumber(d As Double)
            If bWhole Then d = Math.Round(d)
            If Not bInit Then d = Math.Max(dMin, Math.Min(dMax, d))
            Dim bChanged As Boolean = bEmpty OrElse d <> dValue
            dValue = d
            bEmpty = False
            ShowNumber()
            If bChanged AndAlso Not bInit Then OnValueChanged(EventArgs.Empty)
        End Sub

        Private Sub ShowNumber()
            bShowing = True
            Text = If(bEmpty, "", dValue.ToString(sFormat, CultureInfo.InvariantCulture))
            bShowing = False
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If bShowing Then Return
            Dim bBlank As Boolean = Text.Trim() = ""
            Dim d As Double = If(bBlank, 0, Val(Text))
            ' Text set by code (not typed) is taken as a value at once.
            If Not bBlank AndAlso Not Focused Then SetNumber(d) : Return
            If bWhole Then d = Math.Round(d)
            Dim bChanged As Boolean = d <> dValue
            dValue = d
            bEmpty = bBlank
            If bChanged Then OnValueChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not (bEmpty AndAlso bAllowEmpty) Then SetNumber(dValue)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim c As Char = e.KeyChar
            If Not (Char.IsControl(c) OrElse Char.IsDigit(c) OrElse c = "-"c OrElse (c = "."c AndAlso Not bWhole)) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse [ReadOnly] Then Return
            If e.KeyCode = Keys.Up Then
                SetNumber(dValue + dStep) : e.Handled = True
            ElseIf e.KeyCode = Keys.Down Then
                SetNumber(dValue - dStep) : e.Handled = True
            End If
        End Sub

        ' Between BeginInit and EndInit (designer code) the range is not applied and ValueChanged is not raised,
        ' so the order of the settings does not matter.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            bInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            bInit = False
            If Not bEmpty Then SetNumber(dValue)
        End Sub
    End Class

End Namespace
