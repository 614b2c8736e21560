' Stand-in for Telerik UI for WinForms: RadDateTimePicker, RadCalendar, RadProgressBar and
' RadWaitingBar, built on the stock DateTimePicker, MonthCalendar and ProgressBar.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize

        ''' <summary>
        ''' CalendarSize is only stored and the stock drop-down calendar keeps its own size. Telerik
        ''' sizes the drop-down calendar by it.
        ''' </summary>
        Public Property CalendarSize As Size

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A one-date calendar; SelectionChanged follows the selected date.</summary>
    Public Class RadCalendar
        Inherits MonthCalendar
        Implements ISupportInitialize

        Public Event SelectionChanged As EventHandler

        Public Sub New()
            MaxSelectionCount = 1
        End Sub

        Public Property SelectedDate As Date
            Get
                Return SelectionStart.Date
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property

        Protected Overrides Sub OnDateChanged(e As DateRangeEventArgs)
            MyBase.OnDateChanged(e)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    Public Class RadProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        Public Property Value1 As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = v
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A marquee progress bar; StartWaiting sets it running at WaitingSpeed.</summary>
    Public Class RadWaitingBar
        Inherits ProgressBar
        Implements ISupportInitialize

        ''' <summary>
        ''' ShowText and WaitingStep are only stored, since the stock marquee moves by
        ''' MarqueeAnimationSpeed alone and draws no text. Telerik's bar uses both.
        ''' </summary>
        Public Property ShowText As Boolean
        Public Property WaitingSpeed As Integer = 90
        Public Property WaitingStep As Integer = 1

        Public Sub StartWaiting()
            MarqueeAnimationSpeed = Math.Max(1, WaitingSpeed)
            Style = ProgressBarStyle.Marquee
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A waiting-bar indicator; the stock marquee bar draws its own, so this keeps its settings.</summary>
    Public Class DotsRingWaitingBarIndicatorElement
        Inherits LightVisualElement
    End Class

End Namespace
