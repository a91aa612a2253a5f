' Stand-in for the Janus WinForms controls (Janus.Windows.GridEX), written for this project:
' only the types and members the project's files use. GridEX is a DataGridView in a user
' control: it shows its DataSource (lists, LINQ results, DataTables, BindingSources) or the
' rows added with AddItem, with RootTable.Columns by key, current/checked rows, add/delete/update
' events, a simple filter bar (FilterMode.Automatic), the FilterEditor's condition and Count
' totals. Card views show the same table; rows are not grouped.
'
' DesignTimeLayout: the designers load GridEXLayout.LayoutString from the .resx files. The
' format this stand-in reads (all attributes except Key optional) is:
'   <GridEXLayoutData>
'     <RootTable Key="name" Caption="text">
'       <Column Key="Codice" DataMember="Codice" Caption="Codice" Visible="True" Width="100"
'               EditType="NoEdit|TextBox|CheckBox|Combo|DropDownList" ColumnType="Text|CheckBox"
'               ActAsSelector="True|False" />
'       ...
'     </RootTable>
'   </GridEXLayoutData>
' DataMember defaults to Key and Caption to Key. A CheckBox column with ActAsSelector="True" is
' bound to nothing: it holds each row's check mark (GetCheckedRows, GridEXRow.CheckState).
Imports System.ComponentModel
Imports System.Xml
Imports Janus.Windows.Common

Namespace Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum VisualStyle
        Office2007
        Office2010
    End Enum

    Public Enum HideSelection
        HighlightInactive
    End Enum

    Public Enum FilterMode
        None
        Automatic
        Advanced
    End Enum

    Public Enum View
        TableView
        CardView
        SingleCard
    End Enum

    Public Enum TextAlignment
        Near
        Center
    End Enum

    Public Enum RowType
        Record
        NewRecord
    End Enum

    Public Enum NumericEditValueType
        _Number
    End Enum

    Public Enum NewRowPosition
        BottomRow
    End Enum

    Public Enum BoundMode
        Bound
        Unbound
    End Enum

    Public Enum AggregateFunction
        Count
    End Enum

    Public Enum ConditionOperator
        Equal
        NotEqual
        Contains
        BeginsWith
        GreaterThan
        LessThan
    End Enum

    Public Enum ColumnType
        Text
        CheckBox
    End Enum

    Public Enum EditType
        TextBox
        NoEdit
        CheckBox
        Combo
        DropDownList
    End Enum

    Public Enum RowCheckState
        Unchecked
        Checked
    End Enum

    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class RowActionCancelEventArgs
        Inherits CancelEventArgs
        Public Sub New(row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Delegate Sub RowActionCancelEventHandler(sender As Object, e As RowActionCancelEventArgs)

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public Sub New(row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Delegate Sub RowLoadEventHandler(sender As Object, e As RowLoadEventArgs)

    Public Class GridEXValueListItem
        Public Sub New(value As Object, text As String)
            Me.Value = value
            Me.Text = text
        End Sub
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Text As String
    End Class

    Public Class GridEXValueListItemCollection
        Inherits ObjectModel.Collection(Of GridEXValueListItem)

        Public Overloads Sub Add(value As Object, text As String)
            Add(New GridEXValueListItem(value, text))
        End Sub
    End Class

    ''' <summary>The values a column's drop-down offers; ReplaceValues shows the text for the value.</summary>
    Public Class GridEXValueList
        Private ReadOnly _column As GridEXColumn
        Private _replace As Boolean
        Friend ReadOnly Items As New List(Of GridEXValueListItem)

        Friend Sub New(column As GridEXColumn)
            _column = column
        End Sub

        Public Property ReplaceValues As Boolean
            Get
                Return _replace
            End Get
            Set(value As Boolean)
                _replace = value
                _column.Changed()
            End Set
        End Property

        ''' <summary>Fills the list from any list of objects, reading the two named properties.</summary>
        Public Sub PopulateValueList(list As IEnumerable, valueMember As String, displayMember As String)
            Items.Clear()
            For Each o In list
                Dim props = TypeDescriptor.GetProperties(o)
                Items.Add(New GridEXValueListItem(props(valueMember).GetValue(o), Convert.ToString(props(displayMember).GetValue(o))))
            Next
            _column.Changed()
        End Sub
    End Class

    Public Class GridEXColumn
        Private _caption, _dataMember As String
        Private _visible As Boolean = True
        Private _width As Integer = 100
        Private _editType As EditType
        Private _columnType As ColumnType
        Private _hasValueList, _selectable As Boolean
        Private _headerAlignment As TextAlignment
        Private _valueList As GridEXValueList
        Friend Table As GridEXTable
        Friend DgvColumn As DataGridViewColumn
        Friend ActAsSelector As Boolean

        Public Sub New()
            _selectable = True
        End Sub

        Public Property Key As String
        Public Property DefaultValue As Object

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property EditType As EditType
            Get
                Return _editType
            End Get
            Set(value As EditType)
                _editType = value
                Changed()
            End Set
        End Property

        Public Property ColumnType As ColumnType
            Get
                Return _columnType
            End Get
            Set(value As ColumnType)
                _columnType = value
                Changed()
            End Set
        End Property

        Public Property HasValueList As Boolean
            Get
                Return _hasValueList
            End Get
            Set(value As Boolean)
                _hasValueList = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property ValueList As GridEXValueList
            Get
                If _valueList Is Nothing Then _valueList = New GridEXValueList(Me)
                Return _valueList
            End Get
        End Property

        Public Property HeaderAlignment As TextAlignment
            Get
                Return _headerAlignment
            End Get
            Set(value As TextAlignment)
                _headerAlignment = value
                Changed()
            End Set
        End Property

        ''' <summary>False keeps the user out of the column's cells.</summary>
        Public Property Selectable As Boolean
            Get
                Return _selectable
            End Get
            Set(value As Boolean)
                _selectable = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property IsCheckBox As Boolean
            Get
                Return ActAsSelector OrElse _columnType = ColumnType.CheckBox OrElse _editType = EditType.CheckBox
            End Get
        End Property

        Friend ReadOnly Property IsList As Boolean
            Get
                Return _hasValueList AndAlso _valueList IsNot Nothing AndAlso _valueList.Items.Count > 0
            End Get
        End Property

        Friend Sub Changed()
            If Table IsNot Nothing AndAlso Table.Grid IsNot Nothing Then Table.Grid.SyncColumn(Me)
        End Sub
    End Class

    Public Class GridEXColumnCollection
        Inherits ObjectModel.Collection(Of GridEXColumn)

        Private ReadOnly _table As GridEXTable

        Friend Sub New(table As GridEXTable)
            _table = table
        End Sub

        ''' <summary>The column with this key (case is ignored when no exact key matches), or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(key As String) As GridEXColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) c.Key = key),
                          Me.FirstOrDefault(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Public Overloads Function Add(key As String, columnType As ColumnType) As GridEXColumn
            Dim col As New GridEXColumn With {.Key = key, .DataMember = key, .Caption = key, .ColumnType = columnType}
            Add(col)
            Return col
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridEXColumn)
            MyBase.InsertItem(index, item)
            item.Table = _table
            If _table.Grid IsNot Nothing Then _table.Grid.SyncColumn(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim col = Me(index)
            MyBase.RemoveItem(index)
            If _table.Grid IsNot Nothing Then _table.Grid.DropColumn(col)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim cols = Me.ToList()
            MyBase.ClearItems()
            If _table.Grid IsNot Nothing Then cols.ForEach(AddressOf _table.Grid.DropColumn)
        End Sub
    End Class

    Public Class GridEXTable
        Private _allowEdit As InheritableBoolean
        Friend ReadOnly Grid As GridEX

        Friend Sub New(grid As GridEX)
            Me.Grid = grid
            Columns = New GridEXColumnCollection(Me)
        End Sub

        Public Property Key As String
        Public Property Caption As String
        Public ReadOnly Property Columns As GridEXColumnCollection

        Public Property AllowEdit As InheritableBoolean
            Get
                Return _allowEdit
            End Get
            Set(value As InheritableBoolean)
                _allowEdit = value
                Grid.ApplyPermissions()
            End Set
        End Property
    End Class

    Public Class GridEXCell
        Private ReadOnly _row As GridEXRow
        Private ReadOnly _key As String
        Public ReadOnly Property Column As GridEXColumn

        Friend Sub New(row As GridEXRow, column As GridEXColumn, key As String)
            _row = row
            _key = key
            Me.Column = column
        End Sub

        Public Property Value As Object
            Get
                Return _row.Grid.CellValue(_row.DgvRow, Column, _key)
            End Get
            Set(value As Object)
                _row.DgvRow.Cells(Column.DgvColumn.Index).Value = value
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly _row As GridEXRow

        Friend Sub New(row As GridEXRow)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(key As String) As GridEXCell
            Get
                Return New GridEXCell(_row, _row.Grid.RootTable.Columns(key), key)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridEXCell
            Get
                Return New GridEXCell(_row, _row.Grid.RootTable.Columns(index), Nothing)
            End Get
        End Property
    End Class

    Public Class GridEXRow
        Friend ReadOnly Grid As GridEX
        Friend ReadOnly DgvRow As DataGridViewRow

        Friend Sub New(grid As GridEX, row As DataGridViewRow)
            Me.Grid = grid
            DgvRow = row
            Cells = New GridEXCellCollection(Me)
        End Sub

        Public ReadOnly Property Cells As GridEXCellCollection

        Public ReadOnly Property RowIndex As Integer
            Get
                Return DgvRow.Index
            End Get
        End Property

        ''' <summary>The bound object shown by the row (Nothing for unbound rows).</summary>
        Public ReadOnly Property DataRow As Object
            Get
                Return DgvRow.DataBoundItem
            End Get
        End Property

        Public ReadOnly Property RowType As RowType
            Get
                Return If(DgvRow.IsNewRow, RowType.NewRecord, RowType.Record)
            End Get
        End Property

        ''' <summary>Rows are never grouped here, so a row has no group value.</summary>
        Public ReadOnly Property GroupValue As Object
            Get
                Return Nothing
            End Get
        End Property

        Public Property CheckState As RowCheckState
            Get
                Return If(Grid.IsChecked(DgvRow), RowCheckState.Checked, RowCheckState.Unchecked)
            End Get
            Set(value As RowCheckState)
                Grid.SetChecked(DgvRow, value = RowCheckState.Checked)
            End Set
        End Property

        ''' <summary>Removes the row (and, when bound, its object from the list).</summary>
        Public Sub Delete()
            Grid.DeleteRow(DgvRow)
        End Sub
    End Class

    ''' <summary>A condition on one column's value, e.g. Linea = "3".</summary>
    Public Class GridEXFilterCondition
        Public Sub New(column As GridEXColumn, conditionOperator As ConditionOperator, value1 As Object)
            Me.Column = column
            Me.ConditionOperator = conditionOperator
            Me.Value1 = value1
        End Sub

        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property ConditionOperator As ConditionOperator
        Public ReadOnly Property Value1 As Object

        Friend Function Matches(row As GridEXRow) As Boolean
            Dim v = row.Cells(Column.Key).Value
            Dim a = Convert.ToString(v), b = Convert.ToString(Value1)
            Dim na, nb As Decimal
            Dim da, db As Date
            Dim cmp As Integer
            If Decimal.TryParse(a, na) AndAlso Decimal.TryParse(b, nb) Then
                cmp = na.CompareTo(nb)
            ElseIf TypeOf v Is Date AndAlso Date.TryParse(b, db) Then
                cmp = CDate(v).CompareTo(db)
            ElseIf Date.TryParse(a, da) AndAlso Date.TryParse(b, db) AndAlso Not Decimal.TryParse(a, na) Then
                cmp = da.CompareTo(db)
            Else
                cmp = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
            End If
            Select Case ConditionOperator
                Case ConditionOperator.Equal : Return cmp = 0
                Case ConditionOperator.NotEqual : Return cmp <> 0
                Case ConditionOperator.Contains : Return a.IndexOf(b, StringComparison.CurrentCultureIgnoreCase) >= 0
                Case ConditionOperator.BeginsWith : Return a.StartsWith(b, StringComparison.CurrentCultureIgnoreCase)
                Case ConditionOperator.GreaterThan : Return cmp > 0
                Case Else : Return cmp < 0
            End Select
        End Function
    End Class

    Public Class GridEX
        Inherits UserControl
        Implements ISupportInitialize

        ''' <summary>The DataGridView inside; leaving a row first lets the GridEX commit it.</summary>
        Private Class InnerGrid
            Inherits DataGridView
            Friend Owner As GridEX

            Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
                If CurrentCell IsNot Nothing AndAlso rowIndex <> CurrentCell.RowIndex AndAlso Not Owner.LeavingRow(CurrentCell.RowIndex) Then Return False
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            End Function
        End Class

        Private ReadOnly _grid As New InnerGrid
        Private ReadOnly _filterBar As New Panel
        Private ReadOnly _filterColumn As New ComboBox
        Private ReadOnly _filterText As New TextBox
        Private ReadOnly _newButton As New Button With {.Text = "+ Nuovo record", .Dock = DockStyle.Bottom, .Height = 24, .Visible = False}
        Private _dataSource As Object
        Private _source As Object
        Private _layout As GridEXLayout
        Private _filterMode As FilterMode
        Private _allowEdit, _allowAddNew, _columnHeaders As InheritableBoolean
        Private _editorFilter As GridEXFilterCondition
        Private _pendingNewIndex As Integer = -1
        Private ReadOnly _dirtyRows As New HashSet(Of Integer)
        Private ReadOnly _checkedRows As New HashSet(Of DataGridViewRow)
        Private _valueBeforeEdit As Object
        Private _busy As Boolean

        Public Sub New()
            RootTable = New GridEXTable(Me)
            With _grid
                .Owner = Me
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .RowHeadersWidth = 24
                .BackgroundColor = SystemColors.Window
            End With
            _filterBar.Dock = DockStyle.Top
            _filterBar.Height = 26
            _filterBar.Visible = False
            Dim lbl As New Label With {.Text = "Filtro:", .AutoSize = True, .Location = New Point(3, 6)}
            _filterColumn.DropDownStyle = ComboBoxStyle.DropDownList
            _filterColumn.SetBounds(50, 2, 140, 21)
            _filterText.SetBounds(195, 2, 200, 21)
            _filterText.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            _filterBar.Controls.AddRange(New Control() {lbl, _filterColumn, _filterText})
            Controls.Add(_grid)
            Controls.Add(_filterBar)
            Controls.Add(_newButton)
            _grid.BringToFront()

            AddHandler _grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler _grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler _grid.CellBeginEdit, Sub(s, e) _valueBeforeEdit = _grid(e.ColumnIndex, e.RowIndex).Value
            AddHandler _grid.CellEndEdit, AddressOf Grid_CellEndEdit
            AddHandler _grid.Validating, Sub(s, e) If _grid.CurrentCell IsNot Nothing AndAlso Not LeavingRow(_grid.CurrentCell.RowIndex) Then e.Cancel = True
            AddHandler _grid.RowsRemoved, AddressOf Grid_RowsRemoved
            AddHandler _grid.RowPrePaint, AddressOf Grid_RowPrePaint
            AddHandler _grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler _grid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler _grid.DataBindingComplete, AddressOf Grid_DataBindingComplete
            AddHandler _newButton.Click, Sub(s, e) AddNewRecord()
            AddHandler _filterColumn.SelectedIndexChanged, Sub(s, e) ApplyFilter(True)
            AddHandler _filterText.TextChanged, Sub(s, e) If DynamicFiltering Then ApplyFilter(True)
            AddHandler _filterText.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then ApplyFilter(True)
        End Sub

#Region "Properties"
        Public ReadOnly Property RootTable As GridEXTable

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

        ''' <summary>Setting it loads the layout's columns into RootTable (see the format above).</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return _layout
            End Get
            Set(value As GridEXLayout)
                _layout = value
                LoadLayout(value)
            End Set
        End Property

        Public Property AllowEdit As InheritableBoolean
            Get
                Return _allowEdit
            End Get
            Set(value As InheritableBoolean)
                _allowEdit = value
                ApplyPermissions()
            End Set
        End Property

        ''' <summary>True shows a "new record" button under the rows (Esc drops a record not yet added).</summary>
        Public Property AllowAddNew As InheritableBoolean
            Get
                Return _allowAddNew
            End Get
            Set(value As InheritableBoolean)
                _allowAddNew = value
                ApplyPermissions()
            End Set
        End Property

        ''' <summary>True lets the Delete key remove the current record (DeletingRecord first).</summary>
        Public Property AllowDelete As InheritableBoolean

        Public Property ColumnHeaders As InheritableBoolean
            Get
                Return _columnHeaders
            End Get
            Set(value As InheritableBoolean)
                _columnHeaders = value
                _grid.ColumnHeadersVisible = value <> InheritableBoolean.False
            End Set
        End Property

        Public Property ColumnAutoResize As Boolean
            Get
                Return _grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(value As Boolean)
                _grid.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>Automatic shows a filter bar over the rows; the other modes show none.</summary>
        Public Property FilterMode As FilterMode
            Get
                Return _filterMode
            End Get
            Set(value As FilterMode)
                _filterMode = value
                _filterBar.Visible = (value = FilterMode.Automatic)
            End Set
        End Property

        ''' <summary>True: the filter bar filters while typing; False: on Enter.</summary>
        Public Property DynamicFiltering As Boolean
        ''' <summary>
        ''' These properties, down to VisualStyleManager, are only stored and change nothing in this
        ''' stub. In Janus GridEX they set the bound mode, the card view and its sizing, the
        ''' group-by box, the selection highlight, where the new row goes and the visual style.
        ''' </summary>
        Public Property BoundMode As BoundMode
        Public Property View As View
        Public Property CardWidth As Integer
        Public Property AllowCardSizing As Boolean
        Public Property GroupByBoxVisible As Boolean
        Public Property HideSelection As HideSelection
        Public Property NewRowPosition As NewRowPosition
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleManager As VisualStyleManager

        ''' <summary>The selected row, or else the row at the binding position (a list with rows always has one).</summary>
        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Dim r As DataGridViewRow = _grid.CurrentRow
                Dim cm = CurrencyManager
                If r Is Nothing AndAlso cm IsNot Nothing AndAlso cm.Position >= 0 AndAlso cm.Position < _grid.Rows.Count Then r = _grid.Rows(cm.Position)
                Return If(r Is Nothing, Nothing, New GridEXRow(Me, r))
            End Get
        End Property

        ''' <summary>Index of the current row (-1 for none); setting it moves to that row.</summary>
        Public Property Row As Integer
            Get
                Return If(_grid.CurrentCell Is Nothing, -1, _grid.CurrentCell.RowIndex)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= _grid.Rows.Count OrElse Not _grid.Rows(value).Visible Then Return
                Dim col = _grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
                If col IsNot Nothing Then _grid.CurrentCell = _grid(col.Index, value)
            End Set
        End Property

        ''' <summary>Number of record rows shown (filtered rows and a record being added excluded).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return GetRows().Length
            End Get
        End Property

        Public Event AddingRecord As CancelEventHandler
        Public Event RecordAdded As EventHandler
        Public Event RecordUpdated As EventHandler
        Public Event DeletingRecord As RowActionCancelEventHandler
        Public Event FilterApplied As EventHandler
        Public Event FormattingRow As RowLoadEventHandler
#End Region

#Region "Methods"
        ''' <summary>The record rows shown, in order (filtered rows and a record being added excluded).</summary>
        Public Function GetRows() As GridEXRow()
            Dim rows As New List(Of GridEXRow)
            For Each r As DataGridViewRow In _grid.Rows
                If r.IsNewRow OrElse r.Index = _pendingNewIndex OrElse Not r.Visible Then Continue For
                rows.Add(New GridEXRow(Me, r))
            Next
            Return rows.ToArray()
        End Function

        Public Function GetRow() As GridEXRow
            Return CurrentRow
        End Function

        Public Function GetRow(index As Integer) As GridEXRow
            Return New GridEXRow(Me, _grid.Rows(index))
        End Function

        Public Function GetCheckedRows() As GridEXRow()
            _grid.EndEdit()
            Return GetRows().Where(Function(r) r.CheckState = RowCheckState.Checked).ToArray()
        End Function

        Public Function GetUncheckedRows() As GridEXRow()
            _grid.EndEdit()
            Return GetRows().Where(Function(r) r.CheckState = RowCheckState.Unchecked).ToArray()
        End Function

        ''' <summary>Value of the column with this key in the current row.</summary>
        Public Function GetValue(key As String) As Object
            Dim r = CurrentRow
            Return If(r Is Nothing, Nothing, r.Cells(key).Value)
        End Function

        ''' <summary>Count of the record rows (a record being added excluded) meeting the condition.</summary>
        Public Function GetTotal(column As GridEXColumn, aggregateFunction As AggregateFunction, condition As GridEXFilterCondition) As Object
            Return GetRows().Count(Function(r) condition Is Nothing OrElse condition.Matches(r))
        End Function

        ''' <summary>Ends the edit in progress and writes it to the bound object.</summary>
        Public Sub UpdateData()
            _grid.EndEdit()
            Dim cm = CurrencyManager
            If cm IsNot Nothing AndAlso _pendingNewIndex < 0 Then cm.EndCurrentEdit()
        End Sub

        ''' <summary>Builds RootTable's columns from the properties of the DataSource's items.</summary>
        Public Sub RetrieveStructure()
            _editorFilter = Nothing
            RootTable.Columns.Clear()
            If _source Is Nothing Then Return
            For Each p As PropertyDescriptor In ListBindingHelper.GetListItemProperties(_source)
                RootTable.Columns.Add(New GridEXColumn With {.Key = p.Name, .DataMember = p.Name, .Caption = p.Name,
                    .ColumnType = If(p.PropertyType Is GetType(Boolean) OrElse p.PropertyType Is GetType(Boolean?), ColumnType.CheckBox, ColumnType.Text)})
            Next
            Rebind()
        End Sub

        ''' <summary>Adds an unbound row; values fill the columns in order (missing columns are added).</summary>
        Public Sub AddItem(ParamArray values As Object())
            If _dataSource IsNot Nothing Then Throw New InvalidOperationException("AddItem needs a grid without DataSource.")
            While RootTable.Columns.Count < values.Length
                RootTable.Columns.Add("Column" & RootTable.Columns.Count, ColumnType.Text)
            End While
            Dim cells(_grid.Columns.Count - 1) As Object
            For i = 0 To values.Length - 1
                cells(RootTable.Columns(i).DgvColumn.Index) = values(i)
            Next
            _grid.Rows.Add(cells)
        End Sub

        ''' <summary>Rows are not grouped in this stand-in, so there are no groups to collapse.</summary>
        Public Sub CollapseGroups()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
#End Region

#Region "Internals"
        Private ReadOnly Property CurrencyManager As CurrencyManager
            Get
                If _grid.DataSource Is Nothing OrElse _grid.BindingContext Is Nothing Then Return Nothing
                Return TryCast(_grid.BindingContext(_grid.DataSource, _grid.DataMember), CurrencyManager)
            End Get
        End Property

        ' Binds the inner grid; a plain IEnumerable (e.g. a LINQ to objects query) is copied into a
        ' BindingSource first. With no columns yet, the columns come from the items' properties.
        Private Sub Bind()
            Dim src = _dataSource
            If src IsNot Nothing AndAlso Not TypeOf src Is IList AndAlso Not TypeOf src Is IListSource AndAlso TypeOf src Is IEnumerable Then
                src = New BindingSource(src, "")
            End If
            ' A BindingSource given another list (e.g. shared by several grids) rebinds the columns.
            If TypeOf _source Is BindingSource Then RemoveHandler DirectCast(_source, BindingSource).DataSourceChanged, AddressOf Source_DataSourceChanged
            If TypeOf src Is BindingSource Then AddHandler DirectCast(src, BindingSource).DataSourceChanged, AddressOf Source_DataSourceChanged
            _source = src
            _pendingNewIndex = -1
            _dirtyRows.Clear()
            _checkedRows.Clear()
            _busy = True
            Try
                For Each c In RootTable.Columns
                    SyncColumn(c)
                Next
                _grid.DataSource = src
            Finally
                _busy = False
            End Try
            If src IsNot Nothing AndAlso RootTable.Columns.Count = 0 Then RetrieveStructure()
        End Sub

        Private Sub Source_DataSourceChanged(sender As Object, e As EventArgs)
            Rebind()
        End Sub

        ' Binds the inner grid again, each column to its property of the current list (if any).
        Private Sub Rebind()
            If _source Is Nothing Then Return
            _busy = True
            Try
                _grid.DataSource = Nothing
                For Each c In RootTable.Columns
                    SyncColumn(c)
                Next
                _grid.DataSource = _source
            Finally
                _busy = False
            End Try
        End Sub

        Private Sub LoadLayout(layout As GridEXLayout)
            If layout Is Nothing OrElse String.IsNullOrWhiteSpace(layout.LayoutString) Then Return
            Dim doc As New XmlDocument
            doc.LoadXml(layout.LayoutString)
            Dim table = doc.SelectSingleNode("/GridEXLayoutData/RootTable")
            If table Is Nothing Then Return
            RootTable.Key = Attr(table, "Key", Nothing)
            RootTable.Caption = Attr(table, "Caption", Nothing)
            _editorFilter = Nothing
            RootTable.Columns.Clear()
            For Each node As XmlNode In table.SelectNodes("Column")
                Dim key = Attr(node, "Key", "")
                Dim col As New GridEXColumn With {
                    .Key = key,
                    .DataMember = Attr(node, "DataMember", key),
                    .Caption = Attr(node, "Caption", key),
                    .Visible = Boolean.Parse(Attr(node, "Visible", "True")),
                    .Width = Integer.Parse(Attr(node, "Width", "100")),
                    .EditType = DirectCast([Enum].Parse(GetType(EditType), Attr(node, "EditType", "TextBox"), True), EditType),
                    .ColumnType = DirectCast([Enum].Parse(GetType(ColumnType), Attr(node, "ColumnType", "Text"), True), ColumnType),
                    .ActAsSelector = Boolean.Parse(Attr(node, "ActAsSelector", "False"))}
                If col.ActAsSelector Then col.DataMember = ""
                RootTable.Columns.Add(col)
            Next
            Rebind()
        End Sub

        Private Shared Function Attr(node As XmlNode, name As String, fallback As String) As String
            Dim a = node.Attributes(name)
            Return If(a Is Nothing, fallback, a.Value)
        End Function

        ' Creates or updates the DataGridView column standing for a RootTable column.
        Friend Sub SyncColumn(col As GridEXColumn)
            Dim index = RootTable.Columns.IndexOf(col)
            If index < 0 Then Return
            Dim wanted As Type = If(col.IsCheckBox, GetType(DataGridViewCheckBoxColumn),
                                    If(col.IsList, GetType(DataGridViewComboBoxColumn), GetType(DataGridViewTextBoxColumn)))
            Dim replaced As Boolean = False
            If col.DgvColumn Is Nothing OrElse col.DgvColumn.GetType() IsNot wanted Then
                DropColumn(col)
                col.DgvColumn = DirectCast(Activator.CreateInstance(wanted), DataGridViewColumn)
                _grid.Columns.Insert(Math.Min(index, _grid.Columns.Count), col.DgvColumn)
                replaced = True
            End If
            Dim d = col.DgvColumn
            d.Name = col.Key
            d.HeaderText = col.Caption
            d.DataPropertyName = BoundMember(col)
            d.Visible = col.Visible
            d.Width = Math.Max(col.Width, 5)
            Dim [readOnly] = Not col.ActAsSelector AndAlso (col.EditType = EditType.NoEdit OrElse Not col.Selectable OrElse Not EditAllowed)
            Try
                If d.ReadOnly <> [readOnly] Then d.ReadOnly = [readOnly]
            Catch ex As InvalidOperationException
                ' A column bound to a read-only property stays read-only.
            End Try
            d.HeaderCell.Style.Alignment = If(col.HeaderAlignment = TextAlignment.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft)
            Dim combo = TryCast(d, DataGridViewComboBoxColumn)
            If combo IsNot Nothing Then
                combo.DataSource = col.ValueList.Items.ToList()
                combo.ValueMember = "Value"
                combo.DisplayMember = If(col.ValueList.ReplaceValues, "Text", "Value")
            End If
            ' Mono's DataGridView leaves a column added to a bound grid empty: the rows are bound again.
            If replaced AndAlso Not _busy AndAlso _grid.DataSource IsNot Nothing Then Rebind()
        End Sub

        ' The property a column shows: its DataMember, or "" (unbound) when the bound list lacks it.
        Private Function BoundMember(col As GridEXColumn) As String
            If col.ActAsSelector OrElse String.IsNullOrEmpty(col.DataMember) Then Return ""
            If _source Is Nothing Then Return col.DataMember
            Dim props = ListBindingHelper.GetListItemProperties(_source)
            Return If(props.Count = 0 OrElse props.Find(col.DataMember, True) IsNot Nothing, col.DataMember, "")
        End Function

        Friend Sub DropColumn(col As GridEXColumn)
            If col.DgvColumn IsNot Nothing AndAlso _grid.Columns.Contains(col.DgvColumn) Then _grid.Columns.Remove(col.DgvColumn)
            col.DgvColumn = Nothing
        End Sub

        Private ReadOnly Property EditAllowed As Boolean
            Get
                Return _allowEdit <> InheritableBoolean.False AndAlso RootTable.AllowEdit <> InheritableBoolean.False
            End Get
        End Property

        Friend Sub ApplyPermissions()
            _newButton.Visible = _allowAddNew = InheritableBoolean.True
            For Each c In RootTable.Columns
                SyncColumn(c)
            Next
        End Sub

        ' A cell's value; a key the columns lack is read from the bound object's property.
        Friend Function CellValue(row As DataGridViewRow, col As GridEXColumn, key As String) As Object
            If col IsNot Nothing Then Return row.Cells(col.DgvColumn.Index).Value
            Dim item = row.DataBoundItem
            Dim prop = If(item Is Nothing, Nothing, TypeDescriptor.GetProperties(item).Find(key, True))
            If prop Is Nothing Then Throw New ArgumentException("No column with key " & key & ".")
            Return prop.GetValue(item)
        End Function

        Friend Function IsChecked(row As DataGridViewRow) As Boolean
            Dim sel = RootTable.Columns.FirstOrDefault(Function(c) c.ActAsSelector)
            If sel Is Nothing Then Return _checkedRows.Contains(row)
            Dim v = row.Cells(sel.DgvColumn.Index).Value
            Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
        End Function

        Friend Sub SetChecked(row As DataGridViewRow, value As Boolean)
            Dim sel = RootTable.Columns.FirstOrDefault(Function(c) c.ActAsSelector)
            If sel IsNot Nothing Then
                row.Cells(sel.DgvColumn.Index).Value = value
            ElseIf value Then
                _checkedRows.Add(row)
            Else
                _checkedRows.Remove(row)
            End If
        End Sub

        Friend Sub DeleteRow(row As DataGridViewRow)
            Dim cm = CurrencyManager
            If cm Is Nothing Then
                _grid.Rows.Remove(row)
            Else
                cm.RemoveAt(row.Index)
                If Not TypeOf cm.List Is IBindingList Then cm.Refresh()
            End If
        End Sub

        ''' <summary>
        ''' Called before the current row changes or the grid loses focus: ends the cell edit, then
        ''' a record being added raises AddingRecord (False keeps the user in the row when it is
        ''' cancelled) and RecordAdded, an edited record RecordUpdated, while it is still current.
        ''' </summary>
        Private Function LeavingRow(index As Integer) As Boolean
            If _busy OrElse index < 0 OrElse index >= _grid.Rows.Count Then Return True
            If _grid.IsCurrentCellInEditMode AndAlso Not _grid.EndEdit() Then Return False
            If index = _pendingNewIndex Then
                Dim args As New CancelEventArgs
                RaiseEvent AddingRecord(Me, args)
                If args.Cancel Then Return False
                If TypeOf CurrencyManager?.Current Is DataRowView Then
                    Try
                        CurrencyManager.EndCurrentEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Return False
                    End Try
                End If
                _pendingNewIndex = -1
                _dirtyRows.Remove(index)
                RaiseEvent RecordAdded(Me, EventArgs.Empty)
            ElseIf _dirtyRows.Remove(index) Then
                RaiseEvent RecordUpdated(Me, EventArgs.Empty)
            End If
            Return True
        End Function

        ''' <summary>Starts a new record at the end (bound: the list's AddNew) with the columns' DefaultValue.</summary>
        Private Sub AddNewRecord()
            If _grid.CurrentCell IsNot Nothing AndAlso Not LeavingRow(_grid.CurrentCell.RowIndex) Then Return
            Dim cm = CurrencyManager
            Dim index As Integer
            If cm IsNot Nothing Then
                ' The new object goes into the list at once; until the user leaves the row it is
                ' the record being added (AddingRecord/RecordAdded then, Esc removes it).
                cm.AddNew()
                ' A table row joins its table on leaving the row, once its required values are in.
                If Not TypeOf cm.Current Is DataRowView Then cm.EndCurrentEdit()
                index = cm.Count - 1
                If _grid.Rows.Count <> cm.Count Then Rebind()
            Else
                index = _grid.Rows.Add()
            End If
            For Each c In RootTable.Columns
                If c.DefaultValue IsNot Nothing Then _grid(c.DgvColumn.Index, index).Value = c.DefaultValue
            Next
            Row = index
            _pendingNewIndex = index
            _grid.Focus()
        End Sub

        ''' <summary>Drops the record being added (Esc).</summary>
        Private Sub CancelNewRecord()
            Dim index = _pendingNewIndex
            If _grid.IsCurrentCellInEditMode Then _grid.CancelEdit()
            _pendingNewIndex = -1
            _dirtyRows.Remove(index)
            _busy = True
            Try
                DeleteRow(_grid.Rows(index))
            Finally
                _busy = False
            End Try
        End Sub

        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If e.Handled OrElse _grid.IsCurrentCellInEditMode OrElse _grid.CurrentRow Is Nothing Then Return
            If e.KeyCode = Keys.Escape AndAlso _grid.CurrentRow.Index = _pendingNewIndex Then
                CancelNewRecord()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Delete AndAlso AllowDelete = InheritableBoolean.True AndAlso _grid.CurrentRow.Index <> _pendingNewIndex Then
                Dim args As New RowActionCancelEventArgs(CurrentRow)
                RaiseEvent DeletingRecord(Me, args)
                If Not args.Cancel Then
                    _dirtyRows.Remove(_grid.CurrentRow.Index)
                    DeleteRow(_grid.CurrentRow)
                End If
                e.Handled = True
            End If
        End Sub

        ' Columns the filters and the exporter look at: the visible ones.
        Friend ReadOnly Property VisibleColumns As List(Of GridEXColumn)
            Get
                Return RootTable.Columns.Where(Function(c) c.Visible AndAlso Not c.ActAsSelector).ToList()
            End Get
        End Property

        Private ReadOnly Property FilterActive As Boolean
            Get
                Return _editorFilter IsNot Nothing OrElse (_filterBar.Visible AndAlso _filterText.Text.Trim() <> "")
            End Get
        End Property

        ''' <summary>Used by the FilterEditor: the condition rows must also meet (Nothing for none).</summary>
        Friend Sub SetEditorFilter(condition As GridEXFilterCondition)
            _editorFilter = condition
            ApplyFilter(True)
        End Sub

        ' Shows only the rows meeting the filter bar's text and the FilterEditor's condition. A
        ' bound row at the list's current position cannot be hidden, so the current row moves to
        ' a row kept first; when no bound row is kept the grid is shown empty (unbound) until the
        ' filter changes.
        Private Sub ApplyFilter(raise As Boolean)
            If _filterBar.Visible AndAlso _filterColumn.Items.Count <> VisibleColumns.Count + 1 Then FillFilterColumns()
            If _source IsNot Nothing AndAlso _grid.DataSource Is Nothing Then Rebind()
            Dim text = If(_filterBar.Visible, _filterText.Text.Trim(), "")
            Dim chosen = TryCast(_filterColumn.SelectedItem, ColumnItem)
            Dim keep As New List(Of Boolean)
            For Each r As DataGridViewRow In _grid.Rows
                Dim ok = True
                If Not r.IsNewRow Then
                    Dim row As New GridEXRow(Me, r)
                    ok = _editorFilter Is Nothing OrElse _editorFilter.Matches(row)
                    If ok AndAlso text <> "" Then
                        Dim cols = If(chosen Is Nothing OrElse chosen.Column Is Nothing, VisibleColumns, New List(Of GridEXColumn) From {chosen.Column})
                        ok = cols.Any(Function(c) Convert.ToString(r.Cells(c.DgvColumn.Index).FormattedValue).IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0)
                    End If
                End If
                keep.Add(ok)
            Next
            If _source IsNot Nothing AndAlso keep.Count > 0 AndAlso Not keep.Contains(True) Then
                _busy = True
                _grid.DataSource = Nothing
                _busy = False
            Else
                If _grid.CurrentCell IsNot Nothing AndAlso Not keep(_grid.CurrentCell.RowIndex) Then
                    Dim first = keep.IndexOf(True)
                    If first >= 0 Then Row = first Else _grid.CurrentCell = Nothing
                End If
                For i = 0 To keep.Count - 1
                    If _grid.Rows(i).Visible <> keep(i) Then _grid.Rows(i).Visible = keep(i)
                Next
            End If
            If raise Then RaiseEvent FilterApplied(Me, EventArgs.Empty)
        End Sub

        Private Class ColumnItem
            Public Column As GridEXColumn
            Public Overrides Function ToString() As String
                Return If(Column Is Nothing, "(tutte)", Column.Caption)
            End Function
        End Class

        Private Sub FillFilterColumns()
            _filterColumn.Items.Clear()
            _filterColumn.Items.Add(New ColumnItem)
            For Each c In VisibleColumns
                _filterColumn.Items.Add(New ColumnItem With {.Column = c})
            Next
            _filterColumn.SelectedIndex = 0
        End Sub

        ' A source whose item type becomes known only now (e.g. a BindingSource given its DataSource
        ' later) gives the grid its columns; an active filter is applied to the new rows.
        Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
            If _busy Then Return
            If RootTable.Columns.Count = 0 AndAlso _source IsNot Nothing AndAlso
               ListBindingHelper.GetListItemProperties(_source).Count > 0 Then
                RetrieveStructure()
            ElseIf FilterActive Then
                ApplyFilter(False)
            End If
        End Sub

        Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
            Dim col = RootTable.Columns.FirstOrDefault(Function(c) c.DgvColumn IsNot Nothing AndAlso c.DgvColumn.Index = e.ColumnIndex)
            ' Mono's DataGridView never raises CellParsing: the text chosen in a ReplaceValues drop-down is stored as its value here.
            If col IsNot Nothing AndAlso col.IsList AndAlso col.ValueList.ReplaceValues Then
                Dim item = col.ValueList.Items.FirstOrDefault(Function(i) Object.Equals(i.Text, _grid(e.ColumnIndex, e.RowIndex).Value))
                If item IsNot Nothing AndAlso Not Object.Equals(item.Value, item.Text) Then _grid(e.ColumnIndex, e.RowIndex).Value = item.Value
            End If
            If col Is Nothing OrElse col.ActAsSelector OrElse e.RowIndex = _pendingNewIndex Then Return
            If Not Object.Equals(_grid(e.ColumnIndex, e.RowIndex).Value, _valueBeforeEdit) Then _dirtyRows.Add(e.RowIndex)
        End Sub

        ' A drop-down column with ReplaceValues shows the text of the value the cell holds.
        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim col = RootTable.Columns.FirstOrDefault(Function(c) c.DgvColumn IsNot Nothing AndAlso c.DgvColumn.Index = e.ColumnIndex)
            If col Is Nothing OrElse Not col.IsList OrElse Not col.ValueList.ReplaceValues Then Return
            Dim item = col.ValueList.Items.FirstOrDefault(Function(i) Object.Equals(i.Value, e.Value))
            If item IsNot Nothing Then
                e.Value = item.Text
                e.FormattingApplied = True
            End If
        End Sub

        Private Sub Grid_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs)
            If _pendingNewIndex >= e.RowIndex AndAlso _pendingNewIndex < e.RowIndex + e.RowCount Then _pendingNewIndex = -1
            _dirtyRows.RemoveWhere(Function(i) i >= e.RowIndex)
        End Sub

        Private Sub Grid_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs)
            If FormattingRowEvent Is Nothing Then Return
            RaiseEvent FormattingRow(Me, New RowLoadEventArgs(New GridEXRow(Me, _grid.Rows(e.RowIndex))))
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            _grid.BackgroundColor = BackColor
            _grid.DefaultCellStyle.BackColor = BackColor
        End Sub
#End Region
    End Class

End Namespace
