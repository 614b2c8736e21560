' Stand-in for Telerik UI for WinForms: the grid's rows, cells and summary rows. A row or cell
' object is a view of a stock DataGridViewRow or DataGridViewCell of the RadGridView, so reading
' and writing through it reads and writes the grid (and, when bound, its data).
Imports System.Collections.ObjectModel
Imports Telerik.WinControls.Data

Namespace Telerik.WinControls.UI

    Public Class GridViewRowInfo
        Friend ReadOnly Grid As RadGridView
        ''' <summary>The stock row, or Nothing for a row that has none (the header row).</summary>
        Friend ReadOnly Row As DataGridViewRow

        Friend Sub New(grid As RadGridView, row As DataGridViewRow)
            Me.Grid = grid
            Me.Row = row
        End Sub

        ''' <summary>The row's position among the data rows; -1 for the new row, the header row or a removed row.</summary>
        Public ReadOnly Property Index As Integer
            Get
                If Row Is Nothing OrElse Row.DataGridView Is Nothing OrElse Row.IsNewRow Then Return -1
                Return Row.Index
            End Get
        End Property

        Public ReadOnly Property Cells As New GridViewCellInfoCollection(Me)

        Public Property IsCurrent As Boolean
            Get
                Return Row IsNot Nothing AndAlso Grid.CurrentCell IsNot Nothing AndAlso Grid.CurrentCell.RowIndex = Row.Index
            End Get
            Set(value As Boolean)
                If value Then Grid.CurrentRow = Me
            End Set
        End Property

        ''' <summary>In cell-select mode a row is selected through all its cells.</summary>
        Public Property IsSelected As Boolean
            Get
                Return Row IsNot Nothing AndAlso Index >= 0 AndAlso (Row.Selected OrElse Row.Cells.Cast(Of DataGridViewCell).Any(Function(c) c.Selected))
            End Get
            Set(value As Boolean)
                If Row Is Nothing OrElse Index < 0 Then Exit Property
                If Grid.BaseSelectionMode = DataGridViewSelectionMode.CellSelect Then
                    For Each c As DataGridViewCell In Row.Cells
                        c.Selected = value
                    Next
                Else
                    Row.Selected = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' A hidden row stays in Rows but is not shown. The stock grid will not hide the row at the
        ''' bound data's position, so the position moves to another row first (a shown one if any).
        ''' </summary>
        Public Property IsVisible As Boolean
            Get
                Return Row IsNot Nothing AndAlso Row.Visible
            End Get
            Set(value As Boolean)
                If Row Is Nothing OrElse Index < 0 OrElse Row.Visible = value Then Exit Property
                If Not value AndAlso IsCurrent Then Grid.CurrentCell = Nothing
                Dim cm As CurrencyManager = Grid.BoundManager()
                If Not value AndAlso cm IsNot Nothing AndAlso cm.Position = Row.Index Then
                    Dim other As Integer = -1
                    For i As Integer = 0 To Grid.Rows.Count - 1
                        If i = Row.Index Then Continue For
                        If Grid.BaseRows(i).Visible Then
                            other = i
                            Exit For
                        End If
                        If other < 0 Then other = i
                    Next
                    If other >= 0 AndAlso Grid.BaseRows(other).Visible Then Grid.CurrentRow = Grid.Rows(other)
                    If other >= 0 AndAlso cm.Position = Row.Index Then cm.Position = other
                End If
                Row.Visible = value
            End Set
        End Property
    End Class

    ''' <summary>The header row of the table.</summary>
    Public Class GridViewTableHeaderRowInfo
        Inherits GridViewRowInfo

        Friend Sub New(grid As RadGridView)
            MyBase.New(grid, Nothing)
        End Sub
    End Class

    Public Class GridViewCellInfoCollection
        Private ReadOnly _row As GridViewRowInfo

        Friend Sub New(row As GridViewRowInfo)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridViewCellInfo
            Get
                Return New GridViewCellInfo(_row.Grid.Columns(index), If(_row.Row Is Nothing, Nothing, _row.Row.Cells(index)))
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As GridViewCellInfo
            Get
                Dim column As GridViewDataColumn = _row.Grid.Columns(name)
                If column Is Nothing Then Throw New ArgumentException("There is no column named " & name & ".", NameOf(name))
                Return Item(column.Index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _row.Grid.Columns.Count
            End Get
        End Property
    End Class

    Public Class GridViewCellInfo
        Private ReadOnly _cell As DataGridViewCell

        Friend Sub New(column As GridViewDataColumn, cell As DataGridViewCell)
            ColumnInfo = column
            _cell = cell
        End Sub

        Public ReadOnly Property ColumnInfo As GridViewDataColumn

        ''' <summary>The row that holds the cell.</summary>
        Public ReadOnly Property RowInfo As GridViewRowInfo
            Get
                Return New GridViewRowInfo(CType(_cell.DataGridView, RadGridView), _cell.OwningRow)
            End Get
        End Property

        ''' <summary>
        ''' The cell's value. Text written to a number or date column is kept as that type, as the
        ''' editor would; text that does not convert is kept as it is.
        ''' </summary>
        Public Property Value As Object
            Get
                Return If(_cell Is Nothing, Nothing, _cell.Value)
            End Get
            Set(value As Object)
                If _cell Is Nothing Then Exit Property
                Dim t As Type = _cell.OwningColumn.ValueType
                If TypeOf value Is String AndAlso t IsNot Nothing AndAlso t IsNot GetType(String) AndAlso t IsNot GetType(Object) Then
                    If String.IsNullOrWhiteSpace(CStr(value)) Then
                        value = Nothing
                    Else
                        Try
                            value = Convert.ChangeType(value, t)
                        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                            ' Kept as typed.
                        End Try
                    End If
                End If
                If value Is Nothing AndAlso _cell.DataGridView IsNot Nothing AndAlso _cell.DataGridView.DataSource IsNot Nothing Then value = DBNull.Value
                _cell.Value = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _cell IsNot Nothing AndAlso _cell.ReadOnly
            End Get
            Set(value As Boolean)
                If _cell IsNot Nothing Then _cell.ReadOnly = value
            End Set
        End Property

        Public Property IsSelected As Boolean
            Get
                Return _cell IsNot Nothing AndAlso _cell.Selected
            End Get
            Set(value As Boolean)
                If _cell IsNot Nothing Then _cell.Selected = value
            End Set
        End Property

        Public ReadOnly Property Style As GridViewCellStyle
            Get
                Return New GridViewCellStyle(If(_cell Is Nothing, New DataGridViewCellStyle(), _cell.Style))
            End Get
        End Property
    End Class

    ''' <summary>The look of one cell, kept in the stock cell's own style.</summary>
    Public Class GridViewCellStyle
        Private ReadOnly _style As DataGridViewCellStyle

        Friend Sub New(style As DataGridViewCellStyle)
            _style = style
        End Sub

        Public Property ForeColor As Color
            Get
                Return _style.ForeColor
            End Get
            Set(value As Color)
                _style.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _style.BackColor
            End Get
            Set(value As Color)
                _style.BackColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _style.Font
            End Get
            Set(value As Font)
                _style.Font = value
            End Set
        End Property
    End Class

    ''' <summary>The grid's data rows (the stock grid's rows less its new row).</summary>
    Public Class GridViewRowCollection
        Implements IEnumerable(Of GridViewRowInfo)

        Private ReadOnly _grid As RadGridView
        Friend Moving As Boolean

        ''' <summary>Raised after rows are added, removed or moved.</summary>
        Public Event CollectionChanged As NotifyCollectionChangedEventHandler

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Friend Sub OnCollectionChanged(action As NotifyCollectionChangedAction)
            RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(action))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Dim n As Integer = _grid.BaseRows.Count
                If _grid.AllowUserToAddRows AndAlso n > 0 AndAlso _grid.BaseRows(n - 1).IsNewRow Then n -= 1
                Return n
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridViewRowInfo
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return New GridViewRowInfo(_grid, _grid.BaseRows(index))
            End Get
        End Property

        ''' <summary>Adds a row holding the values, in column order.</summary>
        Public Function Add(ParamArray values As Object()) As GridViewRowInfo
            Return Item(_grid.BaseRows.Add(values))
        End Function

        ''' <summary>Adds an empty row (to the bound data, when bound) and makes it current.</summary>
        Public Function AddNew() As GridViewRowInfo
            Dim index As Integer
            Dim cm As CurrencyManager = _grid.BoundManager()
            If cm IsNot Nothing Then
                cm.AddNew()
                cm.EndCurrentEdit()
                index = cm.Position
            Else
                index = _grid.BaseRows.Add()
            End If
            Dim row As GridViewRowInfo = Item(index)
            _grid.CurrentRow = row
            Return row
        End Function

        Public Sub Clear()
            _grid.BaseRows.Clear()
        End Sub

        ''' <summary>Moves the row at oldIndex to newIndex.</summary>
        Public Sub Move(oldIndex As Integer, newIndex As Integer)
            If oldIndex = newIndex Then Exit Sub
            Dim row As DataGridViewRow = _grid.BaseRows(oldIndex)
            Moving = True
            Try
                _grid.BaseRows.RemoveAt(oldIndex)
                _grid.BaseRows.Insert(newIndex, row)
            Finally
                Moving = False
            End Try
            OnCollectionChanged(NotifyCollectionChangedAction.Move)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridViewRowInfo) Implements IEnumerable(Of GridViewRowInfo).GetEnumerator
            Dim list As New List(Of GridViewRowInfo)
            For i As Integer = 0 To Count - 1
                list.Add(Item(i))
            Next
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class GridViewSelectedRowsCollection
        Inherits ReadOnlyCollection(Of GridViewRowInfo)

        Friend Sub New(rows As IList(Of GridViewRowInfo))
            MyBase.New(rows)
        End Sub
    End Class

    Public Class GridViewSelectedCellsCollection
        Inherits ReadOnlyCollection(Of GridViewCellInfo)

        Friend Sub New(cells As IList(Of GridViewCellInfo))
            MyBase.New(cells)
        End Sub
    End Class

    ''' <summary>One value of a summary row: the aggregate of a column's values, shown with FormatString.</summary>
    Public Class GridViewSummaryItem
        Public Property Name As String
        Public Property FormatString As String
        Public Property Aggregate As GridAggregateFunction

        Public Sub New(name As String, formatString As String, aggregate As GridAggregateFunction)
            Me.Name = name
            Me.FormatString = formatString
            Me.Aggregate = aggregate
        End Sub

        ''' <summary>The aggregate over the grid's data rows; cells that hold no number count as 0.</summary>
        Public Function Evaluate(grid As RadGridView) As Object
            Dim column As GridViewDataColumn = grid.Columns(Name)
            If column Is Nothing OrElse Aggregate <> GridAggregateFunction.Sum Then Return Nothing
            Dim total As Decimal = 0
            For Each r As GridViewRowInfo In grid.Rows
                Dim v As Object = r.Cells(column.Index).Value
                Dim d As Decimal
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Decimal.TryParse(Convert.ToString(v), d) Then total += d
            Next
            Return total
        End Function

        ''' <summary>The text the summary cell shows.</summary>
        Public Function GetSummaryText(grid As RadGridView) As String
            Dim v As Object = Evaluate(grid)
            If v Is Nothing Then Return ""
            If String.IsNullOrEmpty(FormatString) Then Return Convert.ToString(v)
            Return String.Format(FormatString, v)
        End Function
    End Class

    Public Class GridViewSummaryRowItem
        Inherits Collection(Of GridViewSummaryItem)
    End Class

    ''' <summary>The summary rows at the top or bottom of the grid; a change redraws the summary line.</summary>
    Public Class GridViewSummaryRowItemCollection
        Inherits Collection(Of GridViewSummaryRowItem)

        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridViewSummaryRowItem)
            MyBase.InsertItem(index, item)
            _grid.UpdateSummaryPanel()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _grid.UpdateSummaryPanel()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _grid.UpdateSummaryPanel()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridViewSummaryRowItem)
            MyBase.SetItem(index, item)
            _grid.UpdateSummaryPanel()
        End Sub
    End Class

End Namespace
