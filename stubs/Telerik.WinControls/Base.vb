' Stand-in for Telerik UI for WinForms: the element model the controls share (elements, items,
' root element, item collections), built on plain classes that hand their work to stock WinForms
' controls and ToolStrip items.
Imports System.Collections.ObjectModel
Imports System.Drawing.Text

Namespace Telerik.WinControls

    Public Enum ElementVisibility
        Visible = 0
        Hidden = 1
        Collapsed = 2
    End Enum

    Public Enum GradientStyles
        Solid = 0
        Linear = 1
    End Enum

    <Flags>
    Public Enum ValueResetFlags
        None = 0
        Local = 1
    End Enum

    ''' <summary>Names a property of an element, for ResetValue.</summary>
    Public NotInheritable Class RadProperty
        Public ReadOnly Property Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>An element: a named part of a control, without a window of its own.</summary>
    Public Class RadElement
        ' Backing fields keep the defaults, so that no override runs before a derived class is built.
        Private _name As String = ""
        Private _minSize As Size
        Private _maxSize As Size
        Private _visibility As ElementVisibility = ElementVisibility.Visible

        Public Overridable Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Overridable Property MinSize As Size
            Get
                Return _minSize
            End Get
            Set(value As Size)
                _minSize = value
            End Set
        End Property

        Public Overridable Property MaxSize As Size
            Get
                Return _maxSize
            End Get
            Set(value As Size)
                _maxSize = value
            End Set
        End Property

        Public Overridable Property Visibility As ElementVisibility
            Get
                Return _visibility
            End Get
            Set(value As ElementVisibility)
                _visibility = value
            End Set
        End Property
    End Class

    ''' <summary>An element with a font and colours.</summary>
    Public Class VisualElement
        Inherits RadElement

        Public Shared ReadOnly FontProperty As New RadProperty("Font")
        Public Shared ReadOnly ForeColorProperty As New RadProperty("ForeColor")

        Private _font As Font
        Private _foreColor As Color = Color.Empty

        Public Overridable Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property

        Public Overridable Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
            End Set
        End Property

        Public Property BackColor As Color = Color.Empty
        Public Property TextRenderingHint As TextRenderingHint = TextRenderingHint.SystemDefault
        Public Property DisabledTextRenderingHint As TextRenderingHint = TextRenderingHint.SystemDefault
        Public Property UseCompatibleTextRendering As Boolean

        ''' <summary>Drops the value set on this element, so that the inherited or default one applies.</summary>
        Public Overridable Sub ResetValue(prop As RadProperty, flags As ValueResetFlags)
            If prop Is FontProperty Then
                Font = Nothing
            ElseIf prop Is ForeColorProperty Then
                ForeColor = Color.Empty
            End If
        End Sub
    End Class

    ''' <summary>The root element of a control: its minimum and maximum size are the control's.</summary>
    Public Class RootRadElement
        Inherits RadElement

        Private ReadOnly _owner As Control

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property ApplyShapeToControl As Boolean

        Public Overrides Property MinSize As Size
            Get
                Return _owner.MinimumSize
            End Get
            Set(value As Size)
                _owner.MinimumSize = value
            End Set
        End Property

        Public Overrides Property MaxSize As Size
            Get
                Return _owner.MaximumSize
            End Get
            Set(value As Size)
                _owner.MaximumSize = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An item (menu entry, toolbar button, status label, separator). Each kind wraps the stock
    ''' ToolStripItem it stands for; the item's own properties are that ToolStripItem's.
    ''' </summary>
    Public MustInherit Class RadItem
        Inherits VisualElement

        ''' <summary>The stock item that shows this item.</summary>
        Public ReadOnly Property ToolStripItem As ToolStripItem

        Protected Sub New(item As ToolStripItem)
            ToolStripItem = item
            AddHandler item.Click, Sub(s, e) OnClick(e)
            AddHandler item.Disposed, Sub(s, e) RaiseEvent Disposed(Me, e)
        End Sub

        Public Event Click As EventHandler
        Public Event Disposed As EventHandler

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        ''' <summary>Raises Click whether or not the item is shown or enabled.</summary>
        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Public Overrides Property Name As String
            Get
                Return ToolStripItem.Name
            End Get
            Set(value As String)
                ToolStripItem.Name = value
            End Set
        End Property

        Public Overridable Property Text As String
            Get
                Return ToolStripItem.Text
            End Get
            Set(value As String)
                ToolStripItem.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return ToolStripItem.Image
            End Get
            Set(value As Image)
                ToolStripItem.Image = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return ToolStripItem.ToolTipText
            End Get
            Set(value As String)
                ToolStripItem.ToolTipText = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return ToolStripItem.Enabled
            End Get
            Set(value As Boolean)
                ToolStripItem.Enabled = value
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return ToolStripItem.Tag
            End Get
            Set(value As Object)
                ToolStripItem.Tag = value
            End Set
        End Property

        Public Overrides Property Font As Font
            Get
                Return ToolStripItem.Font
            End Get
            Set(value As Font)
                ToolStripItem.Font = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return ToolStripItem.ForeColor
            End Get
            Set(value As Color)
                ToolStripItem.ForeColor = value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return ToolStripItem.TextAlign
            End Get
            Set(value As ContentAlignment)
                ToolStripItem.TextAlign = value
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ToolStripItem.ImageAlign
            End Get
            Set(value As ContentAlignment)
                ToolStripItem.ImageAlign = value
            End Set
        End Property

        Public Property TextImageRelation As TextImageRelation
            Get
                Return ToolStripItem.TextImageRelation
            End Get
            Set(value As TextImageRelation)
                ToolStripItem.TextImageRelation = value
            End Set
        End Property

        ''' <summary>Hidden and Collapsed both take the item off its strip or menu.</summary>
        Public Overrides Property Visibility As ElementVisibility
            Get
                Return MyBase.Visibility
            End Get
            Set(value As ElementVisibility)
                MyBase.Visibility = value
                ToolStripItem.Visible = (value = ElementVisibility.Visible)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A list of elements that tells its owner when one is added or removed, so that the owner can
    ''' put the stock item or control in place.
    ''' </summary>
    Public Class RadElementCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly _added As Action(Of Integer, T)
        Private ReadOnly _removed As Action(Of T)

        Public Sub New(added As Action(Of Integer, T), removed As Action(Of T))
            _added = added
            _removed = removed
        End Sub

        Public Sub AddRange(ParamArray items As T())
            For Each item As T In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _added(index, item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item As T = Me(index)
            MyBase.RemoveItem(index)
            _removed(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(Count - 1)
            End While
        End Sub
    End Class

    ''' <summary>The items of a menu, drop-down or status strip, kept in a stock ToolStripItemCollection.</summary>
    Public Class RadItemOwnerCollection
        Inherits RadElementCollection(Of RadItem)

        Public Sub New(target As ToolStripItemCollection)
            MyBase.New(Sub(i, item) target.Insert(i, item.ToolStripItem), Sub(item) target.Remove(item.ToolStripItem))
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    ''' <summary>An element that shows text; grid cells derive from it.</summary>
    Public Class LightVisualElement
        Inherits VisualElement

        Private _text As String = ""
        Private _textAlignment As ContentAlignment = ContentAlignment.MiddleLeft

        Public Overridable Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property

        Public Overridable Property TextAlignment As ContentAlignment
            Get
                Return _textAlignment
            End Get
            Set(value As ContentAlignment)
                _textAlignment = value
            End Set
        End Property
        Public Property GradientStyle As GradientStyles = GradientStyles.Linear
    End Class

End Namespace
