' Stand-in for Telerik UI for WinForms: RadButton, RadCheckBox, RadRadioButton and RadSplitButton,
' built on the stock Button, CheckBox and RadioButton.
Imports System.ComponentModel
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls.UI

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        ''' <summary>Raises Click even while the form is not shown yet (the stock one needs a selectable button).</summary>
        Public Shadows Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A button whose click opens its menu items below it.</summary>
    Public Class RadSplitButton
        Inherits RadButton

        Private ReadOnly _menu As New ContextMenuStrip()

        Public ReadOnly Property Items As New RadItemOwnerCollection(_menu.Items)

        ''' <summary>
        ''' In this stub every click on the button also opens the menu when it has items. Telerik's
        ''' RadSplitButton opens its items only from the arrow part and raises Click alone from the
        ''' action part.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If Items.Count > 0 Then _menu.Show(Me, New Point(0, Height))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize

        Private _notifiedState As CheckState = CheckState.Unchecked

        Public Event ToggleStateChanged As StateChangedEventHandler

        ''' <summary>
        ''' TextWrap is only stored here and does not change how the stock check box draws its text.
        ''' In Telerik, setting it lets the text wrap.
        ''' </summary>
        Public Property TextWrap As Boolean

        Public Property ToggleState As ToggleState
            Get
                Return CType(CheckState, ToggleState)
            End Get
            Set(value As ToggleState)
                CheckState = CType(value, CheckState)
            End Set
        End Property

        ''' <summary>
        ''' Mono's Checked setter raises only CheckedChanged; both paths end here, and each new state
        ''' raises CheckStateChanged and ToggleStateChanged once.
        ''' </summary>
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            OnCheckStateChanged(e)
        End Sub

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            If CheckState = _notifiedState Then Return
            _notifiedState = CheckState
            MyBase.OnCheckStateChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    Public Class RadRadioButton
        Inherits RadioButton
        Implements ISupportInitialize

        Public Event ToggleStateChanged As StateChangedEventHandler

        Public ReadOnly Property IsChecked As Boolean
            Get
                Return Checked
            End Get
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return If(Checked, ToggleState.On, ToggleState.Off)
            End Get
            Set(value As ToggleState)
                Checked = (value = ToggleState.On)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(value As CheckState)
                Checked = (value = CheckState.Checked)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

End Namespace
