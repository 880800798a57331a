' Stand-in for Janus.Windows.GridEX: table, columns, rows, cells, value lists and format styles over a DataGridView.
Namespace Janus.Windows.GridEX
    ''' <summary>The grid's one level of records: its columns and what a person may do with them.</summary>
    Public Class GridEXTable
        Private ReadOnly _grid As GridEX
        Private _addNew As InheritableBoolean = InheritableBoolean.Default
        Private _edit As InheritableBoolean = InheritableBoolean.Default
        Private _delete As InheritableBoolean = InheritableBoolean.Default
        Public ReadOnly Property Columns As GridEXColumnCollection
        Public ReadOnly Property FormatConditions As New GridEXFormatConditionCollection
        Friend Sub New(ByVal grid As GridEX)
            _grid = grid
            Columns = New GridEXColumnCollection(grid)
            AddHandler FormatConditions.Changed, Sub() _grid.Invalidate()
        End Sub
        Public Property AllowAddNew As InheritableBoolean
            Get
                Return _addNew
            End Get
            Set(ByVal value As InheritableBoolean)
                _addNew = value
                _grid.SetAddNew()
            End Set
        End Property
        ''' <summary>False refuses edits of existing records; a new record can still be typed.</summary>
        Public Property AllowEdit As InheritableBoolean
            Get
                Return _edit
            End Get
            Set(ByVal value As InheritableBoolean)
                _edit = value
                ' Only True changes the grid here. False and Default leave ReadOnly as it is, so
                ' existing records stay editable unless the grid was already made read-only. In
                ' Janus, AllowEdit set to False refuses those edits by itself.
                If value = InheritableBoolean.True Then _grid.ReadOnly = False
            End Set
        End Property
        Public Property AllowDelete As InheritableBoolean
            Get
                Return _delete
            End Get
            Set(ByVal value As InheritableBoolean)
                _delete = value
                _grid.AllowUserToDeleteRows = (value = InheritableBoolean.True)
            End Set
        End Property
    End Class

    ''' <summary>A column of the grid, over the DataGridView column that shows it.</summary>
    Public Class GridEXColumn
        Private ReadOnly _grid As GridEX
        Private _editType As EditType = EditType.Default
        Private _maxLength As Integer
        Public Property DataGridViewColumn As DataGridViewColumn
        Public Property FilterEditType As FilterEditType = FilterEditType.TextBox
        Public Property AggregateFunction As AggregateFunction = AggregateFunction.None
        Public Property EditValueList As GridEXValueListItemCollection
        Friend Sub New(ByVal grid As GridEX, ByVal column As DataGridViewColumn)
            _grid = grid : DataGridViewColumn = column
        End Sub
        ''' <summary>The field the column shows, or its name when it is unbound.</summary>
        Public ReadOnly Property Key As String
            Get
                If DataGridViewColumn.DataPropertyName <> "" Then Return DataGridViewColumn.DataPropertyName
                Return DataGridViewColumn.Name
            End Get
        End Property
        Public ReadOnly Property DataMember As String
            Get
                Return DataGridViewColumn.DataPropertyName
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return DataGridViewColumn.Index
            End Get
        End Property
        Public Property Caption As String
            Get
                Return DataGridViewColumn.HeaderText
            End Get
            Set(ByVal value As String)
                DataGridViewColumn.HeaderText = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return DataGridViewColumn.Visible
            End Get
            Set(ByVal value As Boolean)
                DataGridViewColumn.Visible = value
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return DataGridViewColumn.Width
            End Get
            Set(ByVal value As Integer)
                DataGridViewColumn.Width = value
            End Set
        End Property
        Public Property FormatString As String
            Get
                Return DataGridViewColumn.DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                DataGridViewColumn.DefaultCellStyle.Format = value
            End Set
        End Property
        ''' <summary>Most characters the editor takes; 0 is no limit.</summary>
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(ByVal value As Integer)
                _maxLength = value
                Dim tc = TryCast(DataGridViewColumn, DataGridViewTextBoxColumn)
                If tc IsNot Nothing Then tc.MaxInputLength = If(value > 0, value, 32767)
            End Set
        End Property
        Public Property EditType As EditType
            Get
                Return _editType
            End Get
            Set(ByVal value As EditType)
                _editType = value
                If value = EditType.CheckBox Then ColumnType = ColumnType.CheckBox
                DataGridViewColumn.ReadOnly = (value = EditType.NoEdit)
            End Set
        End Property
        ''' <summary>CheckBox puts a check-box column in this column's place, bound to the same field.</summary>
        Public Property ColumnType As ColumnType
            Get
                Return If(TypeOf DataGridViewColumn Is DataGridViewCheckBoxColumn, ColumnType.CheckBox, ColumnType.Text)
            End Get
            Set(ByVal value As ColumnType)
                ' Only a change to CheckBox takes effect here, by putting a new check-box column
                ' in this column's place. Setting Text on a column that is already a check box is
                ' ignored, unlike Janus, where ColumnType can be set either way.
                If value <> ColumnType.CheckBox OrElse TypeOf DataGridViewColumn Is DataGridViewCheckBoxColumn Then Exit Property
                Dim old = DataGridViewColumn, i = old.Index
                Dim nc As New DataGridViewCheckBoxColumn With {.Name = old.Name, .DataPropertyName = old.DataPropertyName,
                    .HeaderText = old.HeaderText, .Width = old.Width, .Visible = old.Visible, .ReadOnly = old.ReadOnly}
                _grid.ReplaceColumn(Me, nc)
            End Set
        End Property
        ''' <summary>The text a value list gives a value, or Nothing when it has none.</summary>
        Friend Function ListText(ByVal value As Object) As String
            If EditValueList Is Nothing OrElse value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            For Each it As GridEXValueListItem In EditValueList
                If Object.Equals(it.Value, value) OrElse CStr(it.Value) = CStr(value) Then Return it.Text
            Next
            Return Nothing
        End Function
        ''' <summary>The value a value list gives a text, or Nothing when it has none.</summary>
        Friend Function ListValue(ByVal text As String) As Object
            If EditValueList Is Nothing Then Return Nothing
            For Each it As GridEXValueListItem In EditValueList
                If it.Text = text Then Return it.Value
            Next
            Return Nothing
        End Function
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable
        Private ReadOnly _grid As GridEX
        Friend Sub New(ByVal grid As GridEX)
            _grid = grid
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
            Get
                Return _grid.ColumnOf(index)
            End Get
        End Property
        ''' <summary>By key (the field name); a caption is accepted too.</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                For i As Integer = 0 To Count - 1
                    If String.Equals(Item(i).Key, key, StringComparison.OrdinalIgnoreCase) Then Return Item(i)
                Next
                For i As Integer = 0 To Count - 1
                    If Item(i).Caption = key Then Return Item(i)
                Next
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _grid.Columns.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of GridEXColumn)
            For i As Integer = 0 To Count - 1
                l.Add(Item(i))
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    ''' <summary>A record of the grid (or its filter row), by position.</summary>
    Public Class GridEXRow
        Private ReadOnly _grid As GridEX
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property Cells As GridEXCellCollection
        Friend Sub New(ByVal grid As GridEX, ByVal rowIndex As Integer)
            _grid = grid : Me.RowIndex = rowIndex
            Cells = New GridEXCellCollection(grid, Me)
        End Sub
        Public ReadOnly Property Position As Integer
            Get
                Return RowIndex
            End Get
        End Property
        Public ReadOnly Property RowType As RowType
            Get
                If RowIndex = GridEX.FilterRowIndex Then Return RowType.FilterRow
                If RowIndex < 0 OrElse RowIndex >= _grid.Rows.Count Then Return RowType.Record
                Return If(_grid.IsNewRecordLine(RowIndex), RowType.NewRecord, RowType.Record)
            End Get
        End Property
        ''' <summary>The bound record (a DataRowView for a DataTable).</summary>
        Public ReadOnly Property DataRow As Object
            Get
                If RowIndex < 0 OrElse RowIndex >= _grid.Rows.Count Then Return Nothing
                Return _grid.Rows(RowIndex).DataBoundItem
            End Get
        End Property
        Public Sub BeginEdit()
            Dim rv = TryCast(DataRow, DataRowView)
            If rv IsNot Nothing Then rv.BeginEdit()
        End Sub
        ''' <summary>Commits the record's values to the bound data.</summary>
        Public Sub EndEdit()
            Dim rv = TryCast(DataRow, DataRowView)
            If rv IsNot Nothing Then rv.EndEdit()
            If RowIndex >= 0 AndAlso RowIndex < _grid.Rows.Count Then _grid.InvalidateRow(RowIndex)
        End Sub
        Public Sub CancelEdit()
            Dim rv = TryCast(DataRow, DataRowView)
            If rv IsNot Nothing Then rv.CancelEdit()
        End Sub
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly _grid As GridEX
        Private ReadOnly _row As GridEXRow
        Friend Sub New(ByVal grid As GridEX, ByVal row As GridEXRow)
            _grid = grid : _row = row
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                If _row.RowIndex <> GridEX.FilterRowIndex AndAlso (_row.RowIndex < 0 OrElse _row.RowIndex >= _grid.Rows.Count) Then Return 0
                Return _grid.Columns.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
            Get
                Return New GridEXCell(_grid, _row, _grid.ColumnOf(index))
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim c = _grid.RootTable.Columns(key)
                If c Is Nothing Then Throw New ArgumentException("No column " & key)
                Return New GridEXCell(_grid, _row, c)
            End Get
        End Property
    End Class

    ''' <summary>One value of a record; in the filter row, the column's filter value.</summary>
    Public Class GridEXCell
        Private ReadOnly _grid As GridEX
        Public ReadOnly Property Row As GridEXRow
        Public ReadOnly Property Column As GridEXColumn
        Friend Sub New(ByVal grid As GridEX, ByVal row As GridEXRow, ByVal column As GridEXColumn)
            _grid = grid : Me.Row = row : Me.Column = column
        End Sub
        Public Property Value As Object
            Get
                If Row.RowIndex = GridEX.FilterRowIndex Then Return _grid.FilterValue(Column)
                Return _grid.Rows(Row.RowIndex).Cells(Column.Index).Value
            End Get
            Set(ByVal value As Object)
                If Row.RowIndex = GridEX.FilterRowIndex Then
                    _grid.SetFilterValue(Column, value)
                Else
                    _grid.Rows(Row.RowIndex).Cells(Column.Index).Value = If(value Is Nothing, DBNull.Value, value)
                End If
            End Set
        End Property
        Public ReadOnly Property Text As String
            Get
                Dim v = Value
                Return If(Column.ListText(v), If(v Is Nothing OrElse IsDBNull(v), "", v.ToString()))
            End Get
        End Property
    End Class

    Public Class GridEXValueListItem
        Public Property Value As Object
        Public Property Text As String
        Public Sub New(ByVal value As Object, ByVal text As String)
            Me.Value = value : Me.Text = text
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The values a drop-down list column offers, each with the text shown for it.</summary>
    Public Class GridEXValueListItemCollection
        Inherits List(Of GridEXValueListItem)
        Public Overloads Function Add(ByVal value As Object, ByVal text As String) As GridEXValueListItem
            Dim it As New GridEXValueListItem(value, text)
            MyBase.Add(it)
            Return it
        End Function
    End Class

    ''' <summary>Colours for a part of the grid; a colour left Empty keeps the grid's own.</summary>
    Public Class GridEXFormatStyle
        Private _back As Color = Color.Empty, _fore As Color = Color.Empty
        Public Event Changed As EventHandler
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(ByVal value As Color)
                _fore = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property FontBold As Boolean
    End Class

    ''' <summary>Styles the records (or one column of them) whose column value meets a condition.</summary>
    Public Class GridEXFormatCondition
        Public Property Column As GridEXColumn
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
        Public Property Value2 As Object
        ''' <summary>Nothing styles the whole record.</summary>
        Public Property TargetColumn As GridEXColumn
        Public Property FormatStyle As New GridEXFormatStyle
        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object, Optional ByVal value2 As Object = Nothing)
            Me.Column = column : Me.ConditionOperator = conditionOperator : Me.Value1 = value1 : Me.Value2 = value2
        End Sub
        Friend Function Meets(ByVal v As Object) As Boolean
            Dim empty = v Is Nothing OrElse IsDBNull(v) OrElse v.ToString() = ""
            Select Case ConditionOperator
                Case ConditionOperator.IsEmpty : Return empty
                Case ConditionOperator.NotIsEmpty : Return Not empty
                Case ConditionOperator.Contains : Return Not empty AndAlso v.ToString().Contains(CStr(Value1))
            End Select
            If empty Then Return False
            Dim c = Compare(v, Value1)
            Select Case ConditionOperator
                Case ConditionOperator.Equal : Return c = 0
                Case ConditionOperator.NotEqual : Return c <> 0
                Case ConditionOperator.GreaterThan : Return c > 0
                Case ConditionOperator.GreaterThanOrEqualTo : Return c >= 0
                Case ConditionOperator.LessThan : Return c < 0
                Case ConditionOperator.LessThanOrEqualTo : Return c <= 0
                Case ConditionOperator.Between : Return c >= 0 AndAlso Compare(v, Value2) <= 0
            End Select
            Return False
        End Function
        ''' <summary>Numbers compare as numbers, everything else as text.</summary>
        Private Shared Function Compare(ByVal a As Object, ByVal b As Object) As Integer
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
            Return String.Compare(CStr(a), CStr(b), StringComparison.Ordinal)
        End Function
    End Class

    Public Class GridEXFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXFormatCondition)
        Public Event Changed As EventHandler
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridEXFormatCondition)
            MyBase.InsertItem(index, item) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
