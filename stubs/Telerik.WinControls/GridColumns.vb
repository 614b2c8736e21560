' Stand-in for Telerik UI for WinForms: the grid's columns. Each column wraps the stock
' DataGridViewColumn that shows it (text box, combo box, check box or button column) in the
' RadGridView, which is a DataGridView.
Imports System.Collections.ObjectModel
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls.UI

    Public Class GridViewColumn
        ''' <summary>The stock column that shows this one.</summary>
        Friend ReadOnly Inner As DataGridViewColumn
        Private _alignment As ContentAlignment = ContentAlignment.MiddleLeft

        Friend Sub New(inner As DataGridViewColumn)
            Me.Inner = inner
        End Sub

        Friend ReadOnly Property Grid As RadGridView
            Get
                Return TryCast(Inner.DataGridView, RadGridView)
            End Get
        End Property

        ''' <summary>The column's name; a column made in the designer binds to the field of that name.</summary>
        Public Property Name As String
            Get
                Return Inner.Name
            End Get
            Set(value As String)
                If Inner.DataPropertyName = "" OrElse Inner.DataPropertyName = Inner.Name Then Inner.DataPropertyName = value
                Inner.Name = value
            End Set
        End Property

        Public Overridable Property HeaderText As String
            Get
                Return Inner.HeaderText
            End Get
            Set(value As String)
                Inner.HeaderText = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Inner.Width
            End Get
            Set(value As Integer)
                Inner.Width = Math.Max(value, Inner.MinimumWidth)
            End Set
        End Property

        Public Property IsVisible As Boolean
            Get
                Return Inner.Visible
            End Get
            Set(value As Boolean)
                Inner.Visible = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Inner.ReadOnly
            End Get
            Set(value As Boolean)
                Inner.ReadOnly = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Inner.Index
            End Get
        End Property

        ''' <summary>Setting it moves the current cell to this column, in the current row.</summary>
        Public Property IsCurrent As Boolean
            Get
                Return Grid IsNot Nothing AndAlso Grid.CurrentCell IsNot Nothing AndAlso Grid.CurrentCell.ColumnIndex = Index
            End Get
            Set(value As Boolean)
                If value AndAlso Grid IsNot Nothing Then Grid.CurrentColumn = CType(Me, GridViewDataColumn)
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return _alignment
            End Get
            Set(value As ContentAlignment)
                _alignment = value
                Inner.DefaultCellStyle.Alignment = CType(value, DataGridViewContentAlignment)
            End Set
        End Property

        ''' <summary>The cells that BestFit measures.</summary>
        Public Property AutoSizeMode As BestFitColumnMode = BestFitColumnMode.DisplayedCells

        ''' <summary>Sizes the column to its content, as AutoSizeMode says.</summary>
        Public Sub BestFit()
            If Grid Is Nothing OrElse Not IsVisible Then Exit Sub
            Dim mode As DataGridViewAutoSizeColumnMode
            Select Case AutoSizeMode
                Case BestFitColumnMode.HeaderCells : mode = DataGridViewAutoSizeColumnMode.ColumnHeader
                Case BestFitColumnMode.DisplayedDataCells : mode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
                Case BestFitColumnMode.AllCells : mode = DataGridViewAutoSizeColumnMode.AllCells
                Case Else : mode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End Select
            Grid.AutoResizeColumn(Index, mode)
        End Sub

        ''' <summary>Rules that colour a cell or its row by the cell's value.</summary>
        Public ReadOnly Property ConditionalFormattingObjectList As New ConditionalFormattingObjectCollection()

        Public Property VisibleInColumnChooser As Boolean = True

        ''' <summary>The kind of cell element that shows this column in the given row.</summary>
        Public Overridable Function GetCellType(row As GridViewRowInfo) As Type
            If TypeOf row Is GridViewTableHeaderRowInfo Then Return GetType(GridHeaderCellElement)
            Return GetType(GridDataCellElement)
        End Function
    End Class

    Public Class GridViewDataColumn
        Inherits GridViewColumn

        Friend Sub New(inner As DataGridViewColumn)
            MyBase.New(inner)
        End Sub

        ''' <summary>The field of the bound data that the column shows.</summary>
        Public Property FieldName As String
            Get
                Return Inner.DataPropertyName
            End Get
            Set(value As String)
                Inner.DataPropertyName = value
            End Set
        End Property

        ''' <summary>A composite format such as "{0:N3}" for the shown value.</summary>
        Public Property FormatString As String = ""

        ''' <summary>The type the column's values are kept as.</summary>
        Public Property DataType As Type
            Get
                Return Inner.ValueType
            End Get
            Set(value As Type)
                Inner.ValueType = value
            End Set
        End Property

        ''' <summary>The column's different values, in row order.</summary>
        Public ReadOnly Property DistinctValues As GridViewColumnValuesCollection
            Get
                Dim values As New GridViewColumnValuesCollection()
                If Grid IsNot Nothing Then
                    For Each r As GridViewRowInfo In Grid.Rows
                        Dim v As Object = r.Cells(Index).Value
                        If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Not values.Contains(v) Then values.Add(v)
                    Next
                End If
                Return values
            End Get
        End Property
    End Class

    Public Class GridViewColumnValuesCollection
        Inherits List(Of Object)
    End Class

    Public Class GridViewTextBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyClass.New(New DataGridViewTextBoxColumn())
        End Sub

        Friend Sub New(inner As DataGridViewColumn)
            MyBase.New(inner)
        End Sub

        Public Property MaxLength As Integer
            Get
                Dim t As DataGridViewTextBoxColumn = TryCast(Inner, DataGridViewTextBoxColumn)
                Return If(t Is Nothing, 0, t.MaxInputLength)
            End Get
            Set(value As Integer)
                Dim t As DataGridViewTextBoxColumn = TryCast(Inner, DataGridViewTextBoxColumn)
                If t IsNot Nothing Then t.MaxInputLength = If(value > 0, value, 32767)
            End Set
        End Property

        ''' <summary>The case the editor turns typed letters to.</summary>
        Public Property ColumnCharacterCasing As CharacterCasing = CharacterCasing.Normal
    End Class

    ''' <summary>A number column: typed values are kept between Minimum and Maximum, rounded to DecimalPlaces.</summary>
    Public Class GridViewDecimalColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyBase.New(New DataGridViewTextBoxColumn())
            Inner.ValueType = GetType(Decimal)
        End Sub

        ''' <summary>A bound number column keeps the decimals its values have.</summary>
        Friend Sub New(inner As DataGridViewColumn)
            MyBase.New(inner)
            DecimalPlaces = 28
        End Sub

        Public Property DecimalPlaces As Integer = 2
        Public Property Minimum As Decimal = Decimal.MinValue
        Public Property Maximum As Decimal = Decimal.MaxValue
        Public Property ShowUpDownButtons As Boolean = True
        Public Property UseDataTypeConverterWhenSorting As Boolean

        ''' <summary>Turns typed text into the column's value; blank gives no value.</summary>
        Friend Function ParseValue(text As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return DBNull.Value
            Dim d As Decimal
            If Not Decimal.TryParse(text.Trim(), d) Then Return Nothing
            d = Math.Round(Math.Min(Math.Max(d, Minimum), Maximum), Math.Max(0, Math.Min(DecimalPlaces, 28)))
            If DataType Is Nothing OrElse DataType Is GetType(Decimal) Then Return d
            Return Convert.ChangeType(d, DataType)
        End Function
    End Class

    Public Class GridViewDateTimeColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyClass.New(New DataGridViewTextBoxColumn())
            Inner.ValueType = GetType(Date)
        End Sub

        Friend Sub New(inner As DataGridViewColumn)
            MyBase.New(inner)
        End Sub
    End Class

    ''' <summary>A column whose cells pick from a list: the list is DataSource, shown by DisplayMember, kept by ValueMember.</summary>
    Public Class GridViewComboBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyBase.New(New DataGridViewComboBoxColumn())
        End Sub

        Private ReadOnly Property Combo As DataGridViewComboBoxColumn
            Get
                Return CType(Inner, DataGridViewComboBoxColumn)
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return Combo.DataSource
            End Get
            Set(value As Object)
                Combo.DataSource = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return Combo.DisplayMember
            End Get
            Set(value As String)
                Combo.DisplayMember = value
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return Combo.ValueMember
            End Get
            Set(value As String)
                Combo.ValueMember = value
            End Set
        End Property

        ''' <summary>The list when no DataSource is set.</summary>
        Public ReadOnly Property Items As DataGridViewComboBoxCell.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property
    End Class

    ''' <summary>A check box column; with EnableHeaderCheckBox a click on its header ticks or clears every row.</summary>
    Public Class GridViewCheckBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyClass.New(New DataGridViewCheckBoxColumn())
        End Sub

        Friend Sub New(inner As DataGridViewColumn)
            MyBase.New(inner)
            inner.ValueType = GetType(Boolean)
        End Sub

        ''' <summary>The state of the header check box.</summary>
        Public Property Checked As ToggleState = ToggleState.Off
        Public Property EnableHeaderCheckBox As Boolean
    End Class

    ''' <summary>A button column; a click on a button raises the grid's CommandCellClick.</summary>
    Public Class GridViewCommandColumn
        Inherits GridViewDataColumn

        Public Sub New()
            MyBase.New(New DataGridViewButtonColumn() With {.UseColumnTextForButtonValue = True})
        End Sub

        ''' <summary>The button text is the header text.</summary>
        Public Overrides Property HeaderText As String
            Get
                Return MyBase.HeaderText
            End Get
            Set(value As String)
                MyBase.HeaderText = value
                CType(Inner, DataGridViewButtonColumn).Text = value
            End Set
        End Property

        Public Property Image As Image
    End Class

    ''' <summary>The grid's columns, in the order of the stock grid's columns.</summary>
    Public Class GridViewColumnCollection
        Implements IEnumerable(Of GridViewDataColumn)

        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _grid.BaseColumns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridViewDataColumn
            Get
                Return _grid.Wrap(_grid.BaseColumns(index))
            End Get
        End Property

        ''' <summary>The column of that name in any case (as .NET's grid; Mono's matches the case too), or Nothing.</summary>
        Default Public ReadOnly Property Item(name As String) As GridViewDataColumn
            Get
                Dim inner = _grid.BaseColumns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
                Return If(inner Is Nothing, Nothing, _grid.Wrap(inner))
            End Get
        End Property

        Public Sub Add(column As GridViewDataColumn)
            _grid.AddColumn(column)
        End Sub

        Public Function Add(name As String) As GridViewDataColumn
            Return Add(name, name)
        End Function

        Public Function Add(name As String, headerText As String) As GridViewDataColumn
            Dim column As New GridViewTextBoxColumn() With {.Name = name, .HeaderText = headerText}
            Add(column)
            Return column
        End Function

        Public Sub AddRange(ParamArray columns As GridViewDataColumn())
            For Each c As GridViewDataColumn In columns
                Add(c)
            Next
        End Sub

        Public Sub Clear()
            _grid.BaseColumns.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridViewDataColumn) Implements IEnumerable(Of GridViewDataColumn).GetEnumerator
            Dim list As New List(Of GridViewDataColumn)
            For i As Integer = 0 To Count - 1
                list.Add(Item(i))
            Next
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Colours a row (ApplyToRow) or cell whose value in the column meets the condition.</summary>
    Public Class ConditionalFormattingObject
        Public Property Name As String
        Public Property ConditionType As ConditionTypes
        Public Property TValue1 As String
        Public Property TValue2 As String
        Public Property ApplyToRow As Boolean
        Public Property RowBackColor As Color = Color.Empty

        Public Sub New(name As String, type As ConditionTypes, value1 As String, value2 As String, applyToRow As Boolean)
            Me.Name = name
            ConditionType = type
            TValue1 = value1
            TValue2 = value2
            Me.ApplyToRow = applyToRow
        End Sub

        ''' <summary>Numbers compare as numbers, anything else as text; an empty cell meets no condition.</summary>
        Friend Function Evaluate(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            Dim cmp As Integer
            Dim a, b As Double
            If Double.TryParse(Convert.ToString(value), a) AndAlso Double.TryParse(TValue1, b) Then
                cmp = a.CompareTo(b)
            Else
                cmp = String.Compare(Convert.ToString(value), TValue1, StringComparison.CurrentCultureIgnoreCase)
            End If
            Select Case ConditionType
                Case ConditionTypes.Equal : Return cmp = 0
                Case ConditionTypes.NotEqual : Return cmp <> 0
                Case ConditionTypes.Greater : Return cmp > 0
                Case ConditionTypes.GreaterOrEqual : Return cmp >= 0
                Case ConditionTypes.Less : Return cmp < 0
                Case ConditionTypes.LessOrEqual : Return cmp <= 0
            End Select
            Return False
        End Function
    End Class

    Public Class ConditionalFormattingObjectCollection
        Inherits Collection(Of ConditionalFormattingObject)
    End Class

End Namespace
