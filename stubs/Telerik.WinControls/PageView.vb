' Stand-in for Telerik UI for WinForms: RadPageView and RadPageViewPage, built on the stock
' TabControl and TabPage.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    ''' <summary>The tab strip of a page view; its buttons are the stock tab strip's.</summary>
    Public Class RadPageViewStripElement
        Inherits VisualElement

        Public Property ShowItemCloseButton As Boolean = True
        Public Property ShowItemPinButton As Boolean
        Public Property StripButtons As StripViewButtons = StripViewButtons.Scroll
    End Class

    Public Class RadPageViewPage
        Inherits TabPage

        Public Property ItemSize As SizeF
    End Class

    Public Class RadPageView
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _strip As New RadPageViewStripElement()

        Public Event SelectedPageChanged As EventHandler

        Public Property DefaultPage As RadPageViewPage
        Public Property ViewMode As PageViewMode = PageViewMode.Strip
        Public Property ThemeName As String = ""

        ''' <summary>
        ''' Pages is the stock TabPage collection, so it also accepts plain TabPage objects, and
        ''' SelectedPage gives Nothing while one of those is selected; Telerik's Pages holds only
        ''' RadPageViewPage items.
        ''' </summary>
        Public ReadOnly Property Pages As TabPageCollection
            Get
                Return TabPages
            End Get
        End Property

        Public Property SelectedPage As RadPageViewPage
            Get
                Return TryCast(SelectedTab, RadPageViewPage)
            End Get
            Set(value As RadPageViewPage)
                SelectedTab = value
            End Set
        End Property

        ''' <summary>Child 0 is the tab strip.</summary>
        Public Function GetChildAt(index As Integer) As RadElement
            If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Return _strip
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

End Namespace
