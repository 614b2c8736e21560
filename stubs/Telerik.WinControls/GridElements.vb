' Stand-in for Telerik UI for WinForms: the grid's cell elements, event arguments, view definition
' and master template. A cell element carries the look that a CellFormatting handler sets; the
' RadGridView (built on DataGridView) copies it into the cell style it paints with.
Imports System.ComponentModel
Imports Telerik.WinControls.Data

Namespace Telerik.WinControls.UI

    ''' <summary>One cell of the grid as it is about to be shown.</summary>
    Public Class GridCellElement
        Inherits LightVisualElement

        Public ReadOnly Property ColumnInfo As GridViewColumn

        Public Sub New(column As GridViewColumn)
            ColumnInfo = column
        End Sub
    End Class

    Public Class GridDataCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridHeaderCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridSummaryCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    ' The grid kinds below are the cells of the filter row, group rows, row indicator and column
    ' groups. The stand-in shows none of these rows, so it never formats such a cell; the types
    ' exist for the handlers' TypeOf tests.
    Public Class GridFilterCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridFilterComboBoxCellElement
        Inherits GridFilterCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridGroupContentCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridGroupExpanderCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridBrowseCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    Public Class GridColumnGroupCellElement
        Inherits GridCellElement
        Public Sub New(column As GridViewColumn)
            MyBase.New(column)
        End Sub
    End Class

    ''' <summary>The editor of the cell being edited: the stock grid's editing control.</summary>
    Public Class BaseInputEditor
        ''' <summary>The editor's element: a font or colour set on it goes to the editing control.</summary>
        Public ReadOnly Property EditorElement As VisualElement

        Friend Sub New(control As Control)
            EditorElement = New EditorControlElement(control)
        End Sub

        Private Class EditorControlElement
            Inherits VisualElement

            Private ReadOnly _control As Control

            Public Sub New(control As Control)
                _control = control
            End Sub

            Public Overrides Property Font As Font
                Get
                    Return _control.Font
                End Get
                Set(value As Font)
                    _control.Font = value
                End Set
            End Property

            Public Overrides Property ForeColor As Color
                Get
                    Return _control.ForeColor
                End Get
                Set(value As Color)
                    _control.ForeColor = value
                End Set
            End Property
        End Class
    End Class

    ''' <summary>The table part of the grid; Update redraws it.</summary>
    Public Class GridTableElement
        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public Sub Update(action As GridUINotifyAction)
            _grid.Invalidate()
        End Sub
    End Class

    Public Class CellFormattingEventArgs
        Inherits EventArgs

        Public ReadOnly Property CellElement As GridCellElement

        Public Sub New(cellElement As GridCellElement)
            Me.CellElement = cellElement
        End Sub

        Public ReadOnly Property Column As GridViewColumn
            Get
                Return CellElement.ColumnInfo
            End Get
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(Column Is Nothing, -1, Column.Index)
            End Get
        End Property
    End Class

    Public Class GridViewCellEventArgs
        Inherits EventArgs

        Public ReadOnly Property Row As GridViewRowInfo
        Public ReadOnly Property Column As GridViewColumn

        Public Sub New(row As GridViewRowInfo, column As GridViewColumn)
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property RowIndex As Integer
            Get
                Return If(Row Is Nothing, -1, Row.Index)
            End Get
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(Column Is Nothing, -1, Column.Index)
            End Get
        End Property
    End Class

    Public Class GridViewRowEventArgs
        Inherits EventArgs

        Public ReadOnly Property Rows As GridViewRowInfo()

        Public Sub New(ParamArray rows As GridViewRowInfo())
            Me.Rows = rows
        End Sub
    End Class

    ''' <summary>Raised before the user's new row is started; Cancel keeps it from being added.</summary>
    Public Class GridViewRowCancelEventArgs
        Inherits CancelEventArgs

        Public ReadOnly Property Rows As GridViewRowInfo()

        Public Sub New(ParamArray rows As GridViewRowInfo())
            Me.Rows = rows
        End Sub
    End Class

    Public Class GridViewCollectionChangedEventArgs
        Inherits NotifyCollectionChangedEventArgs

        Public Sub New(action As NotifyCollectionChangedAction)
            MyBase.New(action)
        End Sub
    End Class

    ''' <summary>Raised when the current cell moves; the handlers read the grid itself.</summary>
    Public Class CurrentCellChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property NewCell As GridViewCellInfo

        Public Sub New(newCell As GridViewCellInfo)
            Me.NewCell = newCell
        End Sub
    End Class

    ''' <summary>How the grid lays out its columns.</summary>
    Public Interface IGridViewDefinition
    End Interface

    ''' <summary>The plain table layout: one header row, one line per row.</summary>
    Public Class TableViewDefinition
        Implements IGridViewDefinition
    End Class

    ''' <summary>
    ''' The grid's settings. Each one that DataGridView has is handed to the grid; the others (look,
    ''' context menus, column chooser) are kept as set.
    ''' </summary>
    Public Class MasterGridViewTemplate
        Implements ISupportInitialize

        Private ReadOnly _grid As RadGridView
        Private _allowAddNewRow As Boolean = True
        Private _allowEditRow As Boolean = True
        Private _allowDeleteRow As Boolean = True
        Private _readOnly As Boolean
        Private _enableSorting As Boolean = True

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public ReadOnly Property Columns As GridViewColumnCollection
            Get
                Return _grid.Columns
            End Get
        End Property

        Public ReadOnly Property GroupDescriptors As New GroupDescriptorCollection()

        Public Property AllowAddNewRow As Boolean
            Get
                Return _allowAddNewRow
            End Get
            Set(value As Boolean)
                _allowAddNewRow = value
                ApplyEditFlags()
            End Set
        End Property

        Public Property AllowEditRow As Boolean
            Get
                Return _allowEditRow
            End Get
            Set(value As Boolean)
                _allowEditRow = value
                ApplyEditFlags()
            End Set
        End Property

        Public Property AllowDeleteRow As Boolean
            Get
                Return _allowDeleteRow
            End Get
            Set(value As Boolean)
                _allowDeleteRow = value
                ApplyEditFlags()
            End Set
        End Property

        ''' <summary>No adding, editing or deleting through the grid; code still sets values.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                ApplyEditFlags()
            End Set
        End Property

        Friend Sub ApplyEditFlags()
            _grid.SetEditFlags(Not _readOnly AndAlso _allowAddNewRow, Not _readOnly AndAlso _allowEditRow,
                               Not _readOnly AndAlso _allowDeleteRow)
        End Sub

        Public Property SelectionMode As GridViewSelectionMode
            Get
                Return If(_grid.BaseSelectionMode = DataGridViewSelectionMode.CellSelect,
                          GridViewSelectionMode.CellSelect, GridViewSelectionMode.FullRowSelect)
            End Get
            Set(value As GridViewSelectionMode)
                _grid.BaseSelectionMode = If(value = GridViewSelectionMode.CellSelect,
                                             DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return _grid.MultiSelect
            End Get
            Set(value As Boolean)
                _grid.MultiSelect = value
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean
            Get
                Return _grid.AutoGenerateColumns
            End Get
            Set(value As Boolean)
                _grid.AutoGenerateColumns = value
            End Set
        End Property

        Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return If(_grid.BaseAutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                          GridViewAutoSizeColumnsMode.Fill, GridViewAutoSizeColumnsMode.None)
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                _grid.BaseAutoSizeColumnsMode = If(value = GridViewAutoSizeColumnsMode.Fill,
                                                   DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property AllowColumnReorder As Boolean
            Get
                Return _grid.AllowUserToOrderColumns
            End Get
            Set(value As Boolean)
                _grid.AllowUserToOrderColumns = value
            End Set
        End Property

        ''' <summary>Whether a click on a column header sorts by that column.</summary>
        Public Property EnableSorting As Boolean
            Get
                Return _enableSorting
            End Get
            Set(value As Boolean)
                _enableSorting = value
                For Each c As GridViewDataColumn In Columns
                    _grid.ApplySortMode(c)
                Next
            End Set
        End Property

        Public Property AddNewRowPosition As SystemRowPosition = SystemRowPosition.Bottom
        Public Property AllowCellContextMenu As Boolean = True
        Public Property AllowColumnChooser As Boolean = True
        Public Property AllowColumnHeaderContextMenu As Boolean = True
        Public Property AllowDragToGroup As Boolean = True
        Public Property AllowRowReorder As Boolean
        Public Property ClipboardCutMode As GridViewClipboardCutMode = GridViewClipboardCutMode.Enable
        Public Property ClipboardPasteMode As GridViewClipboardPasteMode = GridViewClipboardPasteMode.Enable
        Public Property EnableAlternatingRowColor As Boolean
        Public Property EnableCustomFiltering As Boolean
        Public Property EnableCustomGrouping As Boolean
        Public Property EnableFiltering As Boolean
        Public Property EnableGrouping As Boolean = True
        Public Property ShowChildViewCaptions As Boolean
        Public Property ShowFilteringRow As Boolean = True
        Public Property ShowGroupedColumns As Boolean
        Public Property ViewDefinition As IGridViewDefinition = New TableViewDefinition()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            ' Settings reach the grid as they are set; EndInit applies the edit flags once more.
        End Sub

        ''' <summary>The designer has set every value: the edit flags reach the grid together.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyEditFlags()
        End Sub
    End Class

End Namespace
