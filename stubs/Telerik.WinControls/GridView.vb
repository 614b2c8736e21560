' Stand-in for Telerik UI for WinForms: RadGridView, built on the stock DataGridView. Its Columns,
' Rows, CurrentRow, SelectedRows and SelectedCells are views of the stock grid's; its events carry the grid's
' own argument types; what a CellFormatting or ViewCellFormatting handler sets on a cell element
' goes into the style the stock grid paints that cell with; summary rows show as a line under the
' grid, each value under its column.
Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls.UI

    Public Class RadGridView
        Inherits DataGridView

        Private ReadOnly _wrappers As New Dictionary(Of DataGridViewColumn, GridViewDataColumn)
        Private _footer As GridSummaryPanel
        Private _groupingApplied As Boolean
        Private _activeEditor As BaseInputEditor

        Public Sub New()
            MasterTemplate = New MasterGridViewTemplate(Me)
            Columns = New GridViewColumnCollection(Me)
            Rows = New GridViewRowCollection(Me)
            SummaryRowsTop = New GridViewSummaryRowItemCollection(Me)
            SummaryRowsBottom = New GridViewSummaryRowItemCollection(Me)
            TableElement = New GridTableElement(Me)
            MultiSelect = False
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Header cells take the font and colours that ViewCellFormatting gives them.
            EnableHeadersVisualStyles = False
        End Sub

#Region "Template, columns, rows"

        Public ReadOnly Property MasterTemplate As MasterGridViewTemplate
        Public Shadows ReadOnly Property Columns As GridViewColumnCollection
        Public Shadows ReadOnly Property Rows As GridViewRowCollection
        Public ReadOnly Property SummaryRowsTop As GridViewSummaryRowItemCollection
        Public ReadOnly Property SummaryRowsBottom As GridViewSummaryRowItemCollection
        Public ReadOnly Property TableElement As GridTableElement

        Friend ReadOnly Property BaseColumns As DataGridViewColumnCollection
            Get
                Return MyBase.Columns
            End Get
        End Property

        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        Friend Property BaseSelectionMode As DataGridViewSelectionMode
            Get
                Return MyBase.SelectionMode
            End Get
            Set(value As DataGridViewSelectionMode)
                MyBase.SelectionMode = value
            End Set
        End Property

        ''' <summary>Filled columns fit the view: no horizontal scroll bar (Mono's fill rounds a few pixels past it).</summary>
        Friend Property BaseAutoSizeColumnsMode As DataGridViewAutoSizeColumnsMode
            Get
                Return MyBase.AutoSizeColumnsMode
            End Get
            Set(value As DataGridViewAutoSizeColumnsMode)
                ScrollBars = If(value = DataGridViewAutoSizeColumnsMode.Fill, ScrollBars.Vertical, ScrollBars.Both)
                MyBase.AutoSizeColumnsMode = value
            End Set
        End Property

        ''' <summary>The grid column that shows a stock column; a column the stock grid made from the data gets one by its value type.</summary>
        Friend Function Wrap(inner As DataGridViewColumn) As GridViewDataColumn
            Dim column As GridViewDataColumn = Nothing
            If _wrappers.TryGetValue(inner, column) Then Return column
            Dim t As Type = If(inner.ValueType, GetType(String))
            If TypeOf inner Is DataGridViewCheckBoxColumn Then
                column = New GridViewCheckBoxColumn(inner)
            ElseIf t Is GetType(Date) Then
                column = New GridViewDateTimeColumn(inner)
            ElseIf {GetType(Decimal), GetType(Double), GetType(Single), GetType(Integer), GetType(Long), GetType(Short), GetType(Byte)}.Contains(t) Then
                column = New GridViewDecimalColumn(inner)
            Else
                column = New GridViewTextBoxColumn(inner)
            End If
            _wrappers(inner) = column
            Return column
        End Function

        Friend Sub AddColumn(column As GridViewDataColumn)
            _wrappers(column.Inner) = column
            MyBase.Columns.Add(column.Inner)
        End Sub

        Friend Sub ApplySortMode(column As GridViewDataColumn)
            If TypeOf column.Inner Is DataGridViewButtonColumn OrElse TypeOf column.Inner Is DataGridViewCheckBoxColumn Then Exit Sub
            column.Inner.SortMode = If(MasterTemplate.EnableSorting, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            ApplySortMode(Wrap(e.Column))
            ' A column added later belongs to every row, the new row too (which Mono's grid leaves without its cell).
            For Each r As DataGridViewRow In MyBase.Rows
                If r.Cells.Count < MyBase.Columns.Count Then r.Cells.Insert(e.Column.Index, CType(e.Column.CellTemplate.Clone(), DataGridViewCell))
            Next
        End Sub

        Protected Overrides Sub OnColumnRemoved(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnRemoved(e)
            _wrappers.Remove(e.Column)
        End Sub

        ''' <summary>The currency manager of the bound data, or Nothing when the grid is unbound.</summary>
        Friend Function BoundManager() As CurrencyManager
            If DataSource Is Nothing OrElse BindingContext Is Nothing Then Return Nothing
            Return TryCast(BindingContext(DataSource, DataMember), CurrencyManager)
        End Function

        Public Shadows ReadOnly Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
        End Property

        ''' <summary>The number of data rows; setting it adds or removes rows at the end (unbound grid).</summary>
        Public Shadows Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
            Set(value As Integer)
                While Rows.Count > value
                    MyBase.Rows.RemoveAt(Rows.Count - 1)
                End While
                If value > Rows.Count Then MyBase.Rows.Add(value - Rows.Count)
            End Set
        End Property

        ''' <summary>The row of the current cell; the new row reads as a row with Index -1.</summary>
        Public Shadows Property CurrentRow As GridViewRowInfo
            Get
                Dim row As DataGridViewRow = MyBase.CurrentRow
                Return If(row Is Nothing, Nothing, New GridViewRowInfo(Me, row))
            End Get
            Set(value As GridViewRowInfo)
                If value Is Nothing Then
                    CurrentCell = Nothing
                    Exit Property
                End If
                If value.Row Is Nothing OrElse value.Row.DataGridView IsNot Me OrElse Not value.Row.Visible Then Exit Property
                Dim col As Integer = If(CurrentCell Is Nothing, -1, CurrentCell.ColumnIndex)
                If col < 0 OrElse Not MyBase.Columns(col).Visible Then
                    Dim first As DataGridViewColumn = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                    col = If(first Is Nothing, -1, first.Index)
                End If
                If col >= 0 Then CurrentCell = value.Row.Cells(col)
            End Set
        End Property

        ''' <summary>The column of the current cell; setting it moves the current cell to that column.</summary>
        Public Property CurrentColumn As GridViewDataColumn
            Get
                Return If(CurrentCell Is Nothing, Nothing, Columns(CurrentCell.ColumnIndex))
            End Get
            Set(value As GridViewDataColumn)
                If value Is Nothing OrElse value.Grid IsNot Me OrElse Not value.IsVisible Then Exit Property
                Dim row As DataGridViewRow = MyBase.CurrentRow
                Dim i As Integer = 0
                While row Is Nothing AndAlso i < MyBase.Rows.Count
                    If MyBase.Rows(i).Visible Then row = MyBase.Rows(i)
                    i += 1
                End While
                If row IsNot Nothing Then CurrentCell = row.Cells(value.Index)
            End Set
        End Property

        ''' <summary>The selected data rows in row order; none in cell-select mode, where cells are selected and rows are not.</summary>
        Public Shadows ReadOnly Property SelectedRows As GridViewSelectedRowsCollection
            Get
                Dim indexes As New SortedSet(Of Integer)
                For Each r As DataGridViewRow In MyBase.SelectedRows
                    indexes.Add(r.Index)
                Next
                Dim list As New List(Of GridViewRowInfo)
                For Each i As Integer In indexes
                    If i >= 0 AndAlso Not MyBase.Rows(i).IsNewRow Then list.Add(New GridViewRowInfo(Me, MyBase.Rows(i)))
                Next
                Return New GridViewSelectedRowsCollection(list)
            End Get
        End Property

        ''' <summary>The selected cells of the data rows, in row order and then column order.</summary>
        Public Shadows ReadOnly Property SelectedCells As GridViewSelectedCellsCollection
            Get
                Dim list As New List(Of GridViewCellInfo)
                For Each c As DataGridViewCell In MyBase.SelectedCells.Cast(Of DataGridViewCell)().OrderBy(Function(x) x.RowIndex).ThenBy(Function(x) x.ColumnIndex)
                    If c.RowIndex >= 0 AndAlso Not MyBase.Rows(c.RowIndex).IsNewRow Then list.Add(New GridViewCellInfo(Columns(c.ColumnIndex), c))
                Next
                Return New GridViewSelectedCellsCollection(list)
            End Get
        End Property

        Public Sub BestFitColumns()
            For Each c As GridViewDataColumn In Columns
                c.BestFit()
            Next
        End Sub

#End Region

#Region "Settings"

        Public Shadows Property SelectionMode As GridViewSelectionMode
            Get
                Return MasterTemplate.SelectionMode
            End Get
            Set(value As GridViewSelectionMode)
                MasterTemplate.SelectionMode = value
            End Set
        End Property

        Public Shadows Property [ReadOnly] As Boolean
            Get
                Return MasterTemplate.ReadOnly
            End Get
            Set(value As Boolean)
                MasterTemplate.ReadOnly = value
            End Set
        End Property

        Public Property AllowAddNewRow As Boolean
            Get
                Return MasterTemplate.AllowAddNewRow
            End Get
            Set(value As Boolean)
                MasterTemplate.AllowAddNewRow = value
            End Set
        End Property

        Public Property AllowEditRow As Boolean
            Get
                Return MasterTemplate.AllowEditRow
            End Get
            Set(value As Boolean)
                MasterTemplate.AllowEditRow = value
            End Set
        End Property

        Friend Sub SetEditFlags(add As Boolean, edit As Boolean, delete As Boolean)
            AllowUserToAddRows = add
            MyBase.ReadOnly = Not edit
            AllowUserToDeleteRows = delete
        End Sub

        Public Shadows Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return MasterTemplate.AutoSizeColumnsMode
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                MasterTemplate.AutoSizeColumnsMode = value
            End Set
        End Property

        ''' <summary>Rows grow to fit their text.</summary>
        Public Property AutoSizeRows As Boolean
            Get
                Return AutoSizeRowsMode <> DataGridViewAutoSizeRowsMode.None
            End Get
            Set(value As Boolean)
                AutoSizeRowsMode = If(value, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
            End Set
        End Property

        Public Property EnableCustomFiltering As Boolean
            Get
                Return MasterTemplate.EnableCustomFiltering
            End Get
            Set(value As Boolean)
                MasterTemplate.EnableCustomFiltering = value
            End Set
        End Property

        Public Property EnableCustomGrouping As Boolean
            Get
                Return MasterTemplate.EnableCustomGrouping
            End Get
            Set(value As Boolean)
                MasterTemplate.EnableCustomGrouping = value
            End Set
        End Property

        Public Property ShowChildViewCaptions As Boolean
            Get
                Return MasterTemplate.ShowChildViewCaptions
            End Get
            Set(value As Boolean)
                MasterTemplate.ShowChildViewCaptions = value
            End Set
        End Property

        Public Property EnterKeyMode As RadGridViewEnterKeyMode = RadGridViewEnterKeyMode.None
        Public Property NewRowEnterKeyMode As RadGridViewNewRowEnterKeyMode = RadGridViewNewRowEnterKeyMode.None

        ' Look-only settings, kept as set.
        Public Property AllowShowFocusCues As Boolean
        Public Property AutoScroll As Boolean
        Public Property EnableKineticScrolling As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowGroupPanelScrollbars As Boolean = True
        Public Property ThemeName As String = ""

#End Region

#Region "Events"

        Public Shadows Event CellClick As EventHandler(Of GridViewCellEventArgs)
        Public Shadows Event CellDoubleClick As EventHandler(Of GridViewCellEventArgs)
        Public Shadows Event CellEndEdit As EventHandler(Of GridViewCellEventArgs)
        Public Shadows Event CellValueChanged As EventHandler(Of GridViewCellEventArgs)
        Public Shadows Event CellFormatting As EventHandler(Of CellFormattingEventArgs)
        Public Shadows Event CurrentCellChanged As EventHandler(Of CurrentCellChangedEventArgs)
        Public Shadows Event UserDeletedRow As EventHandler(Of GridViewRowEventArgs)
        ''' <summary>Raised when the user starts a row in the new row; Cancel keeps the row from being added.</summary>
        Public Event UserAddingRow As EventHandler(Of GridViewRowCancelEventArgs)
        ''' <summary>Raised for every cell shown: data, header and summary cells.</summary>
        Public Event ViewCellFormatting As EventHandler(Of CellFormattingEventArgs)
        Public Event CellEditorInitialized As EventHandler(Of GridViewCellEventArgs)
        Public Event CommandCellClick As EventHandler(Of GridViewCellEventArgs)
        Public Event RowsChanged As EventHandler(Of GridViewCollectionChangedEventArgs)

        Private Function CellArgs(rowIndex As Integer, columnIndex As Integer) As GridViewCellEventArgs
            Dim row As GridViewRowInfo = If(rowIndex < 0, New GridViewTableHeaderRowInfo(Me), New GridViewRowInfo(Me, MyBase.Rows(rowIndex)))
            Return New GridViewCellEventArgs(row, If(columnIndex < 0, Nothing, Columns(columnIndex)))
        End Function

        Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.ColumnIndex >= 0 Then RaiseEvent CellClick(Me, CellArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.ColumnIndex >= 0 Then RaiseEvent CellDoubleClick(Me, CellArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            _activeEditor = Nothing
            ' A value typed in a number column is kept within the column's limits and decimals.
            Dim numberColumn As GridViewDecimalColumn = If(e.ColumnIndex < 0, Nothing, TryCast(Columns(e.ColumnIndex), GridViewDecimalColumn))
            If numberColumn IsNot Nothing AndAlso e.RowIndex >= 0 Then
                Dim cell As DataGridViewCell = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex)
                If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                    Dim value As Object = numberColumn.ParseValue(Convert.ToString(cell.Value))
                    If value IsNot Nothing AndAlso Not value.Equals(cell.Value) Then cell.Value = value
                End If
            End If
            ' Mono's grid keeps the text picked in a list cell as its value: the list item showing that text
            ' gives the value, as the list cell parses it on .NET.
            Dim listColumn As GridViewComboBoxColumn = If(e.ColumnIndex < 0, Nothing, TryCast(Columns(e.ColumnIndex), GridViewComboBoxColumn))
            If listColumn IsNot Nothing AndAlso listColumn.DataSource IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso TypeOf MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is String Then
                Dim cell As DataGridViewCell = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex)
                For Each item As Object In CType(ListBindingHelper.GetList(listColumn.DataSource), IEnumerable)
                    Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(item)
                    Dim valueProp As PropertyDescriptor = props.Find(If(listColumn.ValueMember, ""), True)
                    Dim displayProp As PropertyDescriptor = props.Find(If(listColumn.DisplayMember, ""), True)
                    If valueProp IsNot Nothing AndAlso displayProp IsNot Nothing AndAlso Convert.ToString(displayProp.GetValue(item)) = CStr(cell.Value) Then
                        cell.Value = valueProp.GetValue(item)
                        Exit For
                    End If
                Next
            End If
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseEvent CellEndEdit(Me, CellArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseEvent CellValueChanged(Me, CellArgs(e.RowIndex, e.ColumnIndex))
            If _footer IsNot Nothing Then _footer.Invalidate()
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim cell As GridViewCellInfo = Nothing
            If CurrentCell IsNot Nothing Then cell = New GridViewCellInfo(Columns(CurrentCell.ColumnIndex), CurrentCell)
            RaiseEvent CurrentCellChanged(Me, New CurrentCellChangedEventArgs(cell))
        End Sub

        Protected Overrides Sub OnUserDeletedRow(e As DataGridViewRowEventArgs)
            MyBase.OnUserDeletedRow(e)
            RaiseEvent UserDeletedRow(Me, New GridViewRowEventArgs(New GridViewRowInfo(Me, e.Row)))
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If e.Cancel OrElse e.RowIndex < 0 OrElse Not MyBase.Rows(e.RowIndex).IsNewRow Then Exit Sub
            ' This is raised when editing starts in the new row, before any value is typed, so a
            ' handler sees empty cells. Telerik raises it when the new row's values are about to
            ' be committed, so a handler can check them.
            Dim args As New GridViewRowCancelEventArgs(New GridViewRowInfo(Me, MyBase.Rows(e.RowIndex)))
            RaiseEvent UserAddingRow(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If CurrentCell Is Nothing Then Exit Sub
            Dim box As TextBox = TryCast(e.Control, TextBox)
            If box IsNot Nothing Then
                Dim textColumn As GridViewTextBoxColumn = TryCast(CurrentColumn, GridViewTextBoxColumn)
                box.CharacterCasing = If(textColumn Is Nothing, CharacterCasing.Normal, textColumn.ColumnCharacterCasing)
            End If
            ' ActiveEditor is always a plain BaseInputEditor wrapping the stock editing control.
            ' Telerik gives an editor of the column's kind, such as a text box, spin or drop-down
            ' editor.
            _activeEditor = New BaseInputEditor(e.Control)
            RaiseEvent CellEditorInitialized(Me, CellArgs(CurrentCell.RowIndex, CurrentCell.ColumnIndex))
        End Sub

        ''' <summary>The editor of the cell being edited, or Nothing.</summary>
        Public ReadOnly Property ActiveEditor As BaseInputEditor
            Get
                Return _activeEditor
            End Get
        End Property

        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso TypeOf Columns(e.ColumnIndex) Is GridViewCommandColumn Then
                RaiseEvent CommandCellClick(Me, CellArgs(e.RowIndex, e.ColumnIndex))
            End If
        End Sub

        ''' <summary>A check box takes its new value at once, as the user clicks it.</summary>
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ''' <summary>A value the stock grid can't show or take (a combo value not in its list) is left as it is, without a dialog.</summary>
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            MyBase.OnDataError(False, e)
        End Sub

        ''' <summary>A click on the header of a check box column with EnableHeaderCheckBox ticks or clears every row.</summary>
        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            Dim column As GridViewCheckBoxColumn = TryCast(Columns(e.ColumnIndex), GridViewCheckBoxColumn)
            If column Is Nothing OrElse Not column.EnableHeaderCheckBox Then Exit Sub
            EndEdit()
            ' The new state flips from the column's Checked, so an Indeterminate header turns On.
            ' Any click on the header toggles it, while Telerik toggles only through the check box
            ' drawn in the header.
            Dim state As Boolean = column.Checked <> ToggleState.On
            column.Checked = If(state, ToggleState.On, ToggleState.Off)
            For Each r As GridViewRowInfo In Rows
                r.Cells(column.Index).Value = state
            Next
        End Sub

        Protected Overrides Sub OnRowsAdded(e As DataGridViewRowsAddedEventArgs)
            MyBase.OnRowsAdded(e)
            If e.RowCount = 1 AndAlso MyBase.Rows.SharedRow(e.RowIndex).IsNewRow Then Exit Sub
            RowsChangedBy(NotifyCollectionChangedAction.Add)
        End Sub

        Protected Overrides Sub OnRowsRemoved(e As DataGridViewRowsRemovedEventArgs)
            MyBase.OnRowsRemoved(e)
            RowsChangedBy(NotifyCollectionChangedAction.Remove)
        End Sub

        Private Sub RowsChangedBy(action As NotifyCollectionChangedAction)
            If Rows Is Nothing OrElse Rows.Moving Then Exit Sub
            Rows.OnCollectionChanged(action)
            RaiseEvent RowsChanged(Me, New GridViewCollectionChangedEventArgs(action))
            If _footer IsNot Nothing Then _footer.Invalidate()
        End Sub

#End Region

#Region "Formatting"

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse MasterTemplate Is Nothing Then Exit Sub
            Dim column As GridViewDataColumn = Columns(e.ColumnIndex)
            If column.FormatString <> "" AndAlso e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) Then
                Try
                    e.Value = String.Format(column.FormatString, e.Value)
                    e.FormattingApplied = True
                Catch ex As FormatException
                    ' Shown as the stock grid formats it.
                End Try
            End If
            If TypeOf column Is GridViewComboBoxColumn AndAlso Not e.FormattingApplied Then ShowDisplayMember(CType(column, GridViewComboBoxColumn), e)
            ApplyConditions(e)
            ' Each formatting pass starts from a new element, so a value a handler sets for one
            ' cell never carries over to another. In Telerik, cell elements are reused while
            ' scrolling and keep such values until the handler resets them.
            Dim el As New GridDataCellElement(column) With {
                .Text = If(IsDBNull(e.Value), "", Convert.ToString(e.Value)),
                .TextAlignment = ToContentAlignment(e.CellStyle.Alignment)}
            Dim text As String = el.Text
            Dim args As New CellFormattingEventArgs(el)
            RaiseEvent CellFormatting(Me, args)
            RaiseEvent ViewCellFormatting(Me, args)
            ApplyElement(el, e.CellStyle)
            If el.Text <> text AndAlso Not TypeOf column Is GridViewCheckBoxColumn Then
                e.Value = el.Text
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>A list cell shows the DisplayMember of the list item whose ValueMember is the cell's value.</summary>
        Private Shared Sub ShowDisplayMember(column As GridViewComboBoxColumn, e As DataGridViewCellFormattingEventArgs)
            If column.DataSource Is Nothing OrElse e.Value Is Nothing OrElse IsDBNull(e.Value) Then Exit Sub
            Dim key As String = Convert.ToString(e.Value)
            For Each item As Object In CType(ListBindingHelper.GetList(column.DataSource), IEnumerable)
                Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(item)
                Dim valueProp As PropertyDescriptor = props.Find(If(column.ValueMember, ""), True)
                Dim displayProp As PropertyDescriptor = props.Find(If(column.DisplayMember, ""), True)
                If valueProp IsNot Nothing AndAlso Convert.ToString(valueProp.GetValue(item)) = key Then
                    e.Value = Convert.ToString(If(displayProp Is Nothing, item, displayProp.GetValue(item)))
                    e.FormattingApplied = True
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>The style a data cell is shown with, after the grid's formatting and its handlers.</summary>
        Friend Function FormattedStyle(cell As DataGridViewCell) As DataGridViewCellStyle
            Dim e As New DataGridViewCellFormattingEventArgs(cell.ColumnIndex, cell.RowIndex, cell.Value, GetType(String), cell.InheritedStyle)
            OnCellFormatting(e)
            Return e.CellStyle
        End Function

        ''' <summary>Colours the cell by the conditional formatting of its own column, or of any column whose rule applies to the row.</summary>
        Private Sub ApplyConditions(e As DataGridViewCellFormattingEventArgs)
            For Each inner As DataGridViewColumn In MyBase.Columns
                Dim column As GridViewDataColumn = Wrap(inner)
                For Each cf As ConditionalFormattingObject In column.ConditionalFormattingObjectList
                    ' Only RowBackColor is used here, and a rule without ApplyToRow uses it for
                    ' its own column's cell. Telerik also applies a rule's CellBackColor,
                    ' CellForeColor, RowForeColor and fonts.
                    If (cf.ApplyToRow OrElse inner.Index = e.ColumnIndex) AndAlso Not cf.RowBackColor.IsEmpty AndAlso
                        cf.Evaluate(Me(inner.Index, e.RowIndex).Value) Then e.CellStyle.BackColor = cf.RowBackColor
                Next
            Next
        End Sub

        ''' <summary>Header cells: ViewCellFormatting sets the style they are painted with.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 AndAlso MasterTemplate IsNot Nothing Then
                Dim column As GridViewDataColumn = Columns(e.ColumnIndex)
                Dim el As New GridHeaderCellElement(column) With {
                    .Text = column.HeaderText, .TextAlignment = ToContentAlignment(e.CellStyle.Alignment)}
                RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
                ApplyElement(el, e.CellStyle)
            End If
            MyBase.OnCellPainting(e)
            ' A list cell shows its item's text (Mono's list cell draws none once its value is set).
            If Not e.Handled AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn AndAlso
                Not (IsCurrentCellInEditMode AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = e.RowIndex AndAlso CurrentCell.ColumnIndex = e.ColumnIndex) Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
                Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
                TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, Rectangle.Inflate(e.CellBounds, -2, 0),
                                      If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Handled = True
            End If
        End Sub

        Private Shared Function ToContentAlignment(alignment As DataGridViewContentAlignment) As ContentAlignment
            Return If(alignment = DataGridViewContentAlignment.NotSet, ContentAlignment.MiddleLeft, CType(alignment, ContentAlignment))
        End Function

        ''' <summary>Copies what a handler set on the element into the cell style; an unset (or reset) value leaves the style's own.</summary>
        Private Shared Sub ApplyElement(el As GridCellElement, style As DataGridViewCellStyle)
            If el.Font IsNot Nothing Then style.Font = el.Font
            If Not el.ForeColor.IsEmpty Then style.ForeColor = el.ForeColor
            If Not el.BackColor.IsEmpty Then style.BackColor = el.BackColor
            If el.TextAlignment <> ToContentAlignment(style.Alignment) Then style.Alignment = CType(el.TextAlignment, DataGridViewContentAlignment)
        End Sub

#End Region

#Region "Grouping, keys, summary line"

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            _groupingApplied = False
            MyBase.OnDataSourceChanged(e)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            ' Grouping is applied once per data source, at the first completed binding.
            ' GroupDescriptors changed later have no effect until DataSource is set again, while
            ' Telerik regroups when its descriptors change.
            If Not _groupingApplied Then
                _groupingApplied = True
                ApplyGrouping()
            End If
            If _footer IsNot Nothing Then _footer.Invalidate()
        End Sub

        ''' <summary>Shows each group as a run of rows: the bound view is sorted by the group fields, once per data source.</summary>
        Private Sub ApplyGrouping()
            Dim view As DataView = TryCast(ListBindingHelper.GetList(DataSource, DataMember), DataView)
            ' A source whose list is not a DataView stays ungrouped, and no group header rows are
            ' drawn for any source. Telerik groups any bound list under collapsible group rows.
            If view Is Nothing Then Exit Sub
            Dim parts As New List(Of String)
            For Each g As GroupDescriptor In MasterTemplate.GroupDescriptors
                For Each s As SortDescriptor In g.GroupNames
                    If view.Table.Columns.Contains(s.PropertyName) Then
                        parts.Add("[" & s.PropertyName & "]" & If(s.Direction = ListSortDirection.Descending, " DESC", " ASC"))
                    End If
                Next
            Next
            If parts.Count > 0 Then view.Sort = String.Join(", ", parts)
        End Sub

        Private Function EnterMovesToNextCell() As Boolean
            Dim row As DataGridViewRow = MyBase.CurrentRow
            If row IsNot Nothing AndAlso row.IsNewRow Then Return NewRowEnterKeyMode = RadGridViewNewRowEnterKeyMode.EnterMovesToNextCell
            Return EnterKeyMode = RadGridViewEnterKeyMode.EnterMovesToNextCell
        End Function

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If keyData = Keys.Enter AndAlso EnterMovesToNextCell() Then Return ProcessTabKey(Keys.Tab)
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Enter AndAlso EnterMovesToNextCell() Then Return ProcessTabKey(Keys.Tab)
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        Private ReadOnly Property SummaryLineHeight As Integer
            Get
                Return Font.Height + 8
            End Get
        End Property

        ''' <summary>
        ''' Puts the summary line under the grid, in the grid's parent: docked to the bottom when the
        ''' grid fills its parent, else in the grid's lowest part, which the grid gives up.
        ''' </summary>
        Friend Sub UpdateSummaryPanel()
            Dim lines As Integer = SummaryRowsTop.Count + SummaryRowsBottom.Count
            Dim h As Integer = lines * SummaryLineHeight
            If _footer IsNot Nothing AndAlso (lines = 0 OrElse _footer.Parent IsNot Parent OrElse _footer.Height <> h) Then
                If _footer.Parent IsNot Nothing Then
                    If _footer.Dock = DockStyle.None AndAlso _footer.Parent Is Parent Then Height += _footer.Height
                    _footer.Parent.Controls.Remove(_footer)
                End If
                _footer.Dispose()
                _footer = Nothing
            End If
            If lines = 0 OrElse Parent Is Nothing Then Exit Sub
            If _footer Is Nothing Then
                _footer = New GridSummaryPanel(Me) With {.Height = h, .Visible = Visible}
                If Dock = DockStyle.Fill Then
                    _footer.Dock = DockStyle.Bottom
                Else
                    ' The grid's own Height is reduced by the summary line, so code that reads
                    ' Height or Bounds afterwards sees the smaller grid. In Telerik, summary rows
                    ' sit inside the grid and its size stays as set.
                    Height -= h
                    _footer.SetBounds(Left, Top + Height, Width, h)
                    _footer.Anchor = If((Anchor And AnchorStyles.Bottom) <> 0, (Anchor And Not AnchorStyles.Top) Or AnchorStyles.Bottom, Anchor)
                End If
                Parent.Controls.Add(_footer)
            End If
            _footer.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If SummaryRowsTop IsNot Nothing Then UpdateSummaryPanel()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If _footer IsNot Nothing Then _footer.Visible = Visible
        End Sub

        ''' <summary>The summary line follows the grid's scrolling and column widths.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _footer IsNot Nothing Then _footer.Invalidate()
        End Sub

        ''' <summary>Draws each summary value under its column, formatted by ViewCellFormatting.</summary>
        Friend Sub PaintSummary(g As Graphics, panel As Control)
            Dim y As Integer = 0
            ' Top summary rows are also drawn in the line under the grid, ahead of the bottom
            ' ones, whereas Telerik shows SummaryRowsTop above the data rows.
            For Each summaryRow As GridViewSummaryRowItem In SummaryRowsTop.Concat(SummaryRowsBottom)
                For Each item As GridViewSummaryItem In summaryRow
                    Dim column As GridViewDataColumn = Columns(item.Name)
                    If column Is Nothing OrElse Not column.IsVisible Then Continue For
                    Dim r As Rectangle = GetColumnDisplayRectangle(column.Index, False)
                    If r.Width <= 0 Then Continue For
                    ' GetSummaryText is empty for every aggregate except Sum, and Sum counts cells
                    ' that hold no number as 0. Telerik also computes Count, Avg, Min, Max and
                    ' other aggregates.
                    Dim el As New GridSummaryCellElement(column) With {.Text = item.GetSummaryText(Me), .TextAlignment = column.TextAlignment}
                    RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
                    Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
                    Select Case el.TextAlignment
                        Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Right
                        Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : flags = flags Or TextFormatFlags.HorizontalCenter
                    End Select
                    ' A BackColor that a handler sets on the summary element is never drawn; only
                    ' its text, font, fore colour and alignment are used, unlike Telerik's summary
                    ' cells.
                    TextRenderer.DrawText(g, el.Text, If(el.Font, Font), New Rectangle(r.X + Left - panel.Left, y, r.Width, SummaryLineHeight),
                                          If(el.ForeColor.IsEmpty, ForeColor, el.ForeColor), flags)
                Next
                y += SummaryLineHeight
            Next
        End Sub

#End Region

    End Class

    ''' <summary>The line under a grid that shows its summary rows.</summary>
    Friend Class GridSummaryPanel
        Inherits Control

        Private ReadOnly _grid As RadGridView

        Public Sub New(grid As RadGridView)
            _grid = grid
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            _grid.PaintSummary(e.Graphics, Me)
        End Sub
    End Class

End Namespace
