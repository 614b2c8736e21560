' Stand-in for Telerik UI for WinForms: menu items, status strip and command bar, built on stock
' ToolStrip items (ToolStripMenuItem, ToolStripButton, ToolStripDropDownButton, ToolStripSeparator,
' ToolStripStatusLabel), StatusStrip, and a FlowLayoutPanel holding one ToolStrip per strip.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    Public Class RadMenuItem
        Inherits RadItem

        Public Sub New()
            MyBase.New(New ToolStripMenuItem())
            Items = New RadItemOwnerCollection(DirectCast(ToolStripItem, ToolStripMenuItem).DropDownItems)
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
        Public Property DescriptionFont As Font
    End Class

    Public Class RadMenuSeparatorItem
        Inherits RadItem

        Public Sub New()
            MyBase.New(New ToolStripSeparator())
        End Sub
    End Class

    ''' <summary>A status-strip label.</summary>
    Public Class RadLabelElement
        Inherits RadItem

        Public Sub New()
            MyBase.New(New ToolStripStatusLabel() With {.TextAlign = ContentAlignment.MiddleLeft})
        End Sub

        ''' <summary>
        ''' TextWrap is only stored and the stock status label ignores it. Telerik's label element
        ''' wraps its text when it is set.
        ''' </summary>
        Public Property TextWrap As Boolean

        Public Property AutoSize As Boolean
            Get
                Return ToolStripItem.AutoSize
            End Get
            Set(value As Boolean)
                ToolStripItem.AutoSize = value
            End Set
        End Property

        ''' <summary>Only the size counts: the strip places its items.</summary>
        Public Property Bounds As Rectangle
            Get
                Return ToolStripItem.Bounds
            End Get
            Set(value As Rectangle)
                ToolStripItem.Size = value.Size
            End Set
        End Property
    End Class

    Public Class RadStatusStrip
        Inherits StatusStrip
        Implements ISupportInitialize

        ''' <summary>
        ''' The strip keeps the height it is given: Mono's StatusStrip sizes itself in its Table layout
        ''' as if its items stood one below the other, while it lays them out in one line.
        ''' </summary>
        Public Sub New()
            Items = New RadItemOwnerCollection(MyBase.Items)
            AutoSize = False
        End Sub

        Public Shadows ReadOnly Property Items As RadItemOwnerCollection

        ''' <summary>A sprung label takes the strip's spare width.</summary>
        Public Sub SetSpring(item As RadItem, value As Boolean)
            Dim label As ToolStripStatusLabel = TryCast(item.ToolStripItem, ToolStripStatusLabel)
            If label IsNot Nothing Then label.Spring = value
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>An item of a command-bar strip. DrawText and DrawImage pick what the button shows.</summary>
    Public MustInherit Class RadCommandBarBaseItem
        Inherits RadItem

        Private _drawText As Boolean
        Private _drawImage As Boolean = True

        Protected Sub New(item As ToolStripItem)
            MyBase.New(item)
            UpdateDisplayStyle()
        End Sub

        Public Property DisplayName As String = ""
        ''' <summary>
        ''' VisibleInOverflowMenu and TextOrientation are only stored and change nothing the stock
        ''' item does. Telerik leaves an item out of the overflow menu when VisibleInOverflowMenu is
        ''' False and turns the text for a vertical TextOrientation.
        ''' </summary>
        Public Property VisibleInOverflowMenu As Boolean = True
        Public Property ClipText As Boolean
        Public Property TextOrientation As Orientation = Orientation.Horizontal

        Public Property DrawText As Boolean
            Get
                Return _drawText
            End Get
            Set(value As Boolean)
                _drawText = value
                UpdateDisplayStyle()
            End Set
        End Property

        Public Property DrawImage As Boolean
            Get
                Return _drawImage
            End Get
            Set(value As Boolean)
                _drawImage = value
                UpdateDisplayStyle()
            End Set
        End Property

        Public Property AccessibleName As String
            Get
                Return ToolStripItem.AccessibleName
            End Get
            Set(value As String)
                ToolStripItem.AccessibleName = value
            End Set
        End Property

        Public Property AccessibleDescription As String
            Get
                Return ToolStripItem.AccessibleDescription
            End Get
            Set(value As String)
                ToolStripItem.AccessibleDescription = value
            End Set
        End Property

        Private Sub UpdateDisplayStyle()
            ToolStripItem.DisplayStyle = If(_drawText, If(_drawImage, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text),
                                            If(_drawImage, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.None))
        End Sub
    End Class

    Public Class CommandBarButton
        Inherits RadCommandBarBaseItem

        Public Sub New()
            MyBase.New(New ToolStripButton())
        End Sub
    End Class

    Public Class CommandBarDropDownButton
        Inherits RadCommandBarBaseItem

        Public Sub New()
            MyBase.New(New ToolStripDropDownButton())
            Items = New RadItemOwnerCollection(DirectCast(ToolStripItem, ToolStripDropDownButton).DropDownItems)
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
    End Class

    Public Class CommandBarSeparator
        Inherits RadCommandBarBaseItem

        Public Sub New()
            MyBase.New(New ToolStripSeparator())
        End Sub
    End Class

    Public Class RadCommandBarBaseItemCollection
        Inherits RadElementCollection(Of RadCommandBarBaseItem)

        Public Sub New(target As ToolStripItemCollection)
            MyBase.New(Sub(i, item) target.Insert(i, item.ToolStripItem), Sub(item) target.Remove(item.ToolStripItem))
        End Sub
    End Class

    ''' <summary>A strip of a command bar: one stock ToolStrip.</summary>
    Public Class CommandBarStripElement
        Inherits VisualElement

        Public Sub New()
            Items = New RadCommandBarBaseItemCollection(Strip.Items)
        End Sub

        ''' <summary>
        ''' Strips here have no grip and stay where Arrange puts them. Telerik's strips show a grip
        ''' by which the user can drag them within and between rows.
        ''' </summary>
        Public ReadOnly Property Strip As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden, .AutoSize = True}
        Public ReadOnly Property Items As RadCommandBarBaseItemCollection
        Public Property DisplayName As String = ""

        Public Property Enabled As Boolean
            Get
                Return Strip.Enabled
            End Get
            Set(value As Boolean)
                Strip.Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden and Collapsed both hide the strip and free its place, and reading the property
        ''' back gives Collapsed for either. In Telerik, Hidden keeps the element's place in the
        ''' layout.
        ''' </summary>
        Public Overrides Property Visibility As ElementVisibility
            Get
                Return If(Strip.Visible, ElementVisibility.Visible, ElementVisibility.Collapsed)
            End Get
            Set(value As ElementVisibility)
                Strip.Visible = (value = ElementVisibility.Visible)
            End Set
        End Property
    End Class

    Public Class CommandBarStripElementCollection
        Inherits RadElementCollection(Of CommandBarStripElement)

        Public Sub New(row As CommandBarRowElement)
            MyBase.New(Sub(i, strip) row.Bar?.Arrange(), Sub(strip) strip.Strip.Parent?.Controls.Remove(strip.Strip))
        End Sub
    End Class

    ''' <summary>A row of a command bar; its strips follow each other and the next row starts below.</summary>
    Public Class CommandBarRowElement
        Inherits RadElement

        Public Sub New()
            Strips = New CommandBarStripElementCollection(Me)
        End Sub

        Public ReadOnly Property Strips As CommandBarStripElementCollection
        Friend Property Bar As RadCommandBar
    End Class

    Public Class CommandBarRowElementCollection
        Inherits RadElementCollection(Of CommandBarRowElement)

        Public Sub New(bar As RadCommandBar)
            MyBase.New(Sub(i, row)
                           row.Bar = bar
                           bar.Arrange()
                       End Sub,
                       Sub(row)
                           row.Bar = Nothing
                           bar.Arrange()
                       End Sub)
        End Sub
    End Class

    Public Class RadCommandBar
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public Sub New()
            Rows = New CommandBarRowElementCollection(Me)
        End Sub

        Public ReadOnly Property Rows As CommandBarRowElementCollection

        ''' <summary>Puts the strips of every row on the bar, in order, breaking the flow after each row.</summary>
        Friend Sub Arrange()
            Controls.Clear()
            For Each row As CommandBarRowElement In Rows
                For Each strip As CommandBarStripElement In row.Strips
                    Controls.Add(strip.Strip)
                    SetFlowBreak(strip.Strip, strip Is row.Strips.Last())
                Next
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

End Namespace
