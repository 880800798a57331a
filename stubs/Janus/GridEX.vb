' Stand-in for Janus.Windows.GridEX.GridEX, on a DataGridView.
Imports System.ComponentModel

Namespace Janus.Windows.GridEX
    ''' <summary>
    ''' A grid bound through DataSource/DataMember. It raises its edit events where a person's edit
    ''' happens: EditingCell when a cell is about to be edited, CellValueChanged while the editor's
    ''' value changes, UpdatingCell when the edited value is about to be stored, AddingRecord or
    ''' UpdatingRecord when a changed record is left, DeletingRecords when Delete is pressed.
    ''' </summary>
    Public Class GridEX
        Inherits DataGridView

        Friend Const FilterRowIndex As Integer = -2
        Private ReadOnly _columns As New Dictionary(Of DataGridViewColumn, GridEXColumn)
        Private ReadOnly _filters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private _editBox As TextBox
        Private _inValueChanged, _inRecordEvent As Boolean
        Private _dirtyRow As Integer = -1, _newRow As Integer = -1
        ' The blank record that is the new-record line of a bound grid, and that record once edited.
        Private _placeholder, _adding As DataRow
        Private _pending As Object()
        ' The control of a custom edit and where it came from.
        Private _custom As Control, _customList As ComboBox
        Private _customParent As Control, _customBounds As Rectangle, _customVisible As Boolean

        Public Shadows Event CellValueChanged(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
        Public Event UpdatingCell(ByVal sender As Object, ByVal e As UpdatingCellEventArgs)
        Public Event EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs)
        Public Event InitCustomEdit(ByVal sender As Object, ByVal e As InitCustomEditEventArgs)
        Public Event EndCustomEdit(ByVal sender As Object, ByVal e As EndCustomEditEventArgs)
        Public Event AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs)

        Public ReadOnly Property RootTable As GridEXTable
        Public ReadOnly Property FocusCellFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property SelectedFormatStyle As New GridEXFormatStyle
        Public Property EnterKeyBehavior As EnterKeyBehavior = EnterKeyBehavior.None
        Public Property NewRowEnterKeyBehavior As NewRowEnterKeyBehavior = NewRowEnterKeyBehavior.None
        ''' <summary>
        ''' NewRowPosition is only stored and never read here: an unbound grid uses the
        ''' DataGridView's own new row at the bottom, and a bound one adds its blank record to the
        ''' table, unlike Janus, where TopRow puts the new-record line above the records.
        ''' </summary>
        Public Property NewRowPosition As NewRowPosition = NewRowPosition.BottomRow
        Public Property ColumnSetNavigation As ColumnSetNavigation = ColumnSetNavigation.Default
        ''' <summary>
        ''' GroupByBoxVisible is only stored in this stub and nothing here reads it, so no group-by
        ''' box appears, unlike Janus, where True shows a group-by box above the grid.
        ''' </summary>
        Public Property GroupByBoxVisible As Boolean
        ''' <summary>
        ''' RecordNavigator is only stored in this stub and draws nothing, unlike Janus, where True
        ''' shows a record navigator bar along the grid's edge.
        ''' </summary>
        Public Property RecordNavigator As Boolean
        Public Property FilterMode As FilterMode = FilterMode.None
        ''' <summary>
        ''' EditMode is only stored in this stub, and whether a cell may be edited is decided in
        ''' OnCellBeginEdit by RootTable.AllowEdit and EditingCell instead, unlike Janus, where
        ''' EditMode.EditOff keeps the cells from being edited.
        ''' </summary>
        Public Shadows Property EditMode As EditMode = EditMode.EditOn
        Private _visualStyle As VisualStyle = VisualStyle.Standard
        Private _selectionMode As SelectionMode = SelectionMode.SingleSelection

        Public Sub New()
            RootTable = New GridEXTable(Me)
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MyBase.MultiSelect = False
            MyBase.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            AddHandler FocusCellFormatStyle.Changed, Sub() Invalidate()
            AddHandler SelectedFormatStyle.Changed, AddressOf SelectedStyleChanged
        End Sub

#Region "Looks"
        Public Property RowHeaders As InheritableBoolean
            Get
                Return If(RowHeadersVisible, InheritableBoolean.True, InheritableBoolean.False)
            End Get
            Set(ByVal value As InheritableBoolean)
                RowHeadersVisible = (value <> InheritableBoolean.False)
            End Set
        End Property
        ''' <summary>Office styles give the headers a light blue face; Standard keeps the system's.</summary>
        Public Property VisualStyle As VisualStyle
            Get
                Return _visualStyle
            End Get
            Set(ByVal value As VisualStyle)
                _visualStyle = value
                ' The Office styles here only set a light header colour and a window-coloured
                ' background, unlike Janus, where the visual style changes how the whole grid is
                ' drawn.
                Dim office = value = VisualStyle.Office2003 OrElse value = VisualStyle.Office2007 OrElse value = VisualStyle.Office2010
                EnableHeadersVisualStyles = Not office
                If office Then
                    ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(221, 236, 254)
                    RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(221, 236, 254)
                    BackgroundColor = SystemColors.Window
                End If
            End Set
        End Property
        Public Shadows Property SelectionMode As SelectionMode
            Get
                Return _selectionMode
            End Get
            Set(ByVal value As SelectionMode)
                _selectionMode = value
                MyBase.MultiSelect = (value = SelectionMode.MultipleRows)
            End Set
        End Property
        Private Sub SelectedStyleChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not SelectedFormatStyle.BackColor.IsEmpty Then DefaultCellStyle.SelectionBackColor = SelectedFormatStyle.BackColor
            If Not SelectedFormatStyle.ForeColor.IsEmpty Then DefaultCellStyle.SelectionForeColor = SelectedFormatStyle.ForeColor
            Invalidate()
        End Sub
        Public Sub AutoSizeColumns()
            AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        End Sub
        ''' <summary>Value-list texts in place of values, the format conditions, the focused cell's colour.</summary>
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim t = ColumnOf(e.ColumnIndex).ListText(e.Value)
            If t IsNot Nothing Then e.Value = t : e.FormattingApplied = True
            For Each fc As GridEXFormatCondition In RootTable.FormatConditions
                If fc.Column Is Nothing OrElse fc.Column.Index < 0 Then Continue For
                If fc.TargetColumn IsNot Nothing AndAlso fc.TargetColumn.Index <> e.ColumnIndex Then Continue For
                If Not fc.Meets(Rows(e.RowIndex).Cells(fc.Column.Index).Value) Then Continue For
                If Not fc.FormatStyle.BackColor.IsEmpty Then e.CellStyle.BackColor = fc.FormatStyle.BackColor
                If Not fc.FormatStyle.ForeColor.IsEmpty Then e.CellStyle.ForeColor = fc.FormatStyle.ForeColor
                If fc.FormatStyle.FontBold Then e.CellStyle.Font = New Font(If(e.CellStyle.Font, Font), FontStyle.Bold)
            Next
            If CurrentCellAddress.X = e.ColumnIndex AndAlso CurrentCellAddress.Y = e.RowIndex AndAlso Not FocusCellFormatStyle.BackColor.IsEmpty Then
                e.CellStyle.SelectionBackColor = FocusCellFormatStyle.BackColor
            End If
        End Sub
        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not FocusCellFormatStyle.BackColor.IsEmpty Then Invalidate()
        End Sub
#End Region

#Region "Columns and rows"
        ''' <summary>The GridEXColumn of a DataGridView column, made when first asked for.</summary>
        Friend Function ColumnOf(ByVal index As Integer) As GridEXColumn
            Dim dc = Columns(index)
            Dim c As GridEXColumn = Nothing
            If Not _columns.TryGetValue(dc, c) Then
                c = New GridEXColumn(Me, dc)
                _columns(dc) = c
            End If
            Return c
        End Function
        Friend Sub ReplaceColumn(ByVal c As GridEXColumn, ByVal nc As DataGridViewColumn)
            Dim i = c.Index
            _columns.Remove(c.DataGridViewColumn)
            Columns.RemoveAt(i)
            Columns.Insert(i, nc)
            c.DataGridViewColumn = nc
            _columns(nc) = c
        End Sub
        Protected Overrides Sub OnColumnRemoved(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnRemoved(e)
            _columns.Remove(e.Column)
        End Sub
        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            _filters.Clear()
            _dirtyRow = -1 : _newRow = -1
            _placeholder = Nothing : _adding = Nothing
            MyBase.OnDataSourceChanged(e)
            SetAddNew()
        End Sub
        ''' <summary>
        ''' A bound grid that allows new records ends with a blank record of its table, the line a
        ''' new record is typed in; an unbound one uses the DataGridView's own new row.
        ''' </summary>
        Friend Sub SetAddNew()
            Dim allow = RootTable.AllowAddNew = InheritableBoolean.True
            Dim view = BoundView()
            AllowUserToAddRows = allow AndAlso view Is Nothing
            Dim live = _placeholder IsNot Nothing AndAlso _placeholder.RowState <> DataRowState.Detached AndAlso _placeholder.RowState <> DataRowState.Deleted
            If Not allow AndAlso live Then
                _placeholder.Delete()
                _placeholder = Nothing
            ElseIf allow AndAlso Not live AndAlso view IsNot Nothing AndAlso _adding Is Nothing Then
                Try
                    _placeholder = view.Table.NewRow()
                    view.Table.Rows.Add(_placeholder)
                Catch ex As Exception
                    _placeholder = Nothing
                End Try
            End If
        End Sub
        ''' <summary>Whether a grid row is the line for a new record.</summary>
        Friend Function IsNewRecordLine(ByVal r As Integer) As Boolean
            If r < 0 OrElse r >= Rows.Count Then Return False
            If Rows(r).IsNewRow Then Return True
            Dim rv = TryCast(Rows(r).DataBoundItem, DataRowView)
            Return _placeholder IsNot Nothing AndAlso rv IsNot Nothing AndAlso rv.Row Is _placeholder
        End Function

        Public Function GetRow(ByVal position As Integer) As GridEXRow
            Return New GridEXRow(Me, position)
        End Function
        Public Function GetRows() As GridEXRow()
            Dim l(Rows.Count - 1) As GridEXRow
            For i As Integer = 0 To l.Length - 1
                l(i) = New GridEXRow(Me, i)
            Next
            Return l
        End Function
        ''' <summary>The current record; with none, a row without cells.</summary>
        Public Shadows ReadOnly Property CurrentRow As GridEXRow
            Get
                Return New GridEXRow(Me, CurrentCellAddress.Y)
            End Get
        End Property
        ''' <summary>The current record's position; setting it ends the cell edit and moves there.</summary>
        Public Property Row As Integer
            Get
                Return CurrentCellAddress.Y
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Rows.Count Then Exit Property
                EndEdit()
                Dim col = CurrentCellAddress.X
                If col < 0 OrElse Not Columns(col).Visible Then col = FirstVisibleColumn()
                If col < 0 Then Exit Property
                Try
                    CurrentCell = Rows(value).Cells(col)
                Catch ex As InvalidOperationException
                    ' A record that refused to be left keeps the grid where it is.
                End Try
            End Set
        End Property
        Private Function FirstVisibleColumn() As Integer
            Dim c = Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Return If(c Is Nothing, -1, c.Index)
        End Function
        Public Sub MoveFirst()
            If RowCount > 0 Then Row = 0
        End Sub
        Public Sub MoveLast()
            If RowCount > 0 Then Row = RowCount - 1
        End Sub
        Public Sub MoveNext()
            If Row + 1 < Rows.Count Then Row = Row + 1
        End Sub
        Public Sub MovePrevious()
            If Row > 0 Then Row = Row - 1
        End Sub
        ''' <summary>Ends the cell edit and stores the current record, raising its record event.</summary>
        Public Function UpdateData() As Boolean
            If Not EndEdit() Then Return False
            Dim r = CurrentCellAddress.Y
            If r < 0 Then Return True
            Return CommitRecord()
        End Function
#End Region

#Region "Filter row"
        ''' <summary>The filter row: its cells' values filter the bound records.</summary>
        Public ReadOnly Property FilterRow As GridEXRow
            Get
                Return New GridEXRow(Me, FilterRowIndex)
            End Get
        End Property
        Friend Function FilterValue(ByVal c As GridEXColumn) As Object
            Dim v As Object = Nothing
            _filters.TryGetValue(c.Key, v)
            Return v
        End Function
        Friend Sub SetFilterValue(ByVal c As GridEXColumn, ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) OrElse value.ToString() = "" Then _filters.Remove(c.Key) Else _filters(c.Key) = value
            ApplyFilter()
        End Sub
        ''' <summary>Text columns keep records containing the filter text, other columns records equal to it.</summary>
        Private Sub ApplyFilter()
            Dim view As DataView = BoundView()
            If view Is Nothing Then Exit Sub
            Dim parts As New List(Of String)
            For Each kv In _filters
                Dim dc = view.Table.Columns(kv.Key)
                If dc Is Nothing Then Continue For
                Dim s = kv.Value.ToString().Replace("'", "''")
                If dc.DataType Is GetType(String) Then
                    parts.Add("[" & dc.ColumnName & "] LIKE '%" & s.Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'")
                Else
                    parts.Add("CONVERT([" & dc.ColumnName & "], 'System.String') = '" & s & "'")
                End If
            Next
            view.RowFilter = String.Join(" AND ", parts)
        End Sub
        ''' <summary>The DataView the grid shows, when it shows a DataTable or DataView.</summary>
        Private Function BoundView() As DataView
            Dim src = DataSource
            If TypeOf src Is BindingSource Then src = DirectCast(src, BindingSource).List
            If TypeOf src Is DataView Then Return DirectCast(src, DataView)
            If TypeOf src Is DataTable Then Return DirectCast(src, DataTable).DefaultView
            If TypeOf src Is DataSet AndAlso DataMember <> "" Then Return DirectCast(src, DataSet).Tables(DataMember).DefaultView
            Return Nothing
        End Function
#End Region

#Region "Cell editing"
        ''' <summary>The text box of the cell being edited (a spare one when no cell is in edit).</summary>
        Public ReadOnly Property EditTextBox As TextBox
            Get
                Dim t = TryCast(EditingControl, TextBox)
                If t Is Nothing Then
                    If _editBox Is Nothing OrElse _editBox.Parent IsNot Nothing Then _editBox = New TextBox
                    Return _editBox
                End If
                Return t
            End Get
        End Property
        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If e.Cancel OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim isNew = IsNewRecordLine(e.RowIndex) OrElse e.RowIndex = _newRow OrElse IsAdding(e.RowIndex)
            If RootTable.AllowEdit = InheritableBoolean.False AndAlso Not isNew Then e.Cancel = True : Exit Sub
            Dim a As New EditingCellEventArgs(ColumnOf(e.ColumnIndex), Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            RaiseEvent EditingCell(Me, a)
            If a.Cancel Then e.Cancel = True : Exit Sub
            If Rows(e.RowIndex).IsNewRow Then _newRow = e.RowIndex
        End Sub
        ''' <summary>Hooks the editor so its changes raise CellValueChanged; starts a custom or list edit.</summary>
        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            Dim t = TryCast(e.Control, TextBox)
            If t IsNot Nothing Then
                RemoveHandler t.TextChanged, AddressOf EditorTextChanged
                AddHandler t.TextChanged, AddressOf EditorTextChanged
                RemoveHandler t.KeyDown, AddressOf EditorKeyDown
                AddHandler t.KeyDown, AddressOf EditorKeyDown
                Dim c = ColumnOf(CurrentCellAddress.X)
                t.MaxLength = If(c.MaxLength > 0, c.MaxLength, 32767)
                If c.EditType = EditType.CustomEdit Then
                    BeginInvoke(New MethodInvoker(AddressOf StartCustomEdit))
                ElseIf (c.EditType = EditType.DropDownList OrElse c.EditType = EditType.Combo) AndAlso c.EditValueList IsNot Nothing Then
                    BeginInvoke(New MethodInvoker(AddressOf StartListEdit))
                End If
            End If
        End Sub
        Private Sub EditorTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _inValueChanged OrElse Not IsCurrentCellInEditMode OrElse sender IsNot EditingControl Then Exit Sub
            Dim t = DirectCast(sender, TextBox), before = t.Text
            _inValueChanged = True
            Try
                RaiseEvent CellValueChanged(Me, New ColumnActionEventArgs(ColumnOf(CurrentCellAddress.X)))
            Finally
                _inValueChanged = False
            End Try
            If t.Text <> before Then t.SelectionStart = t.Text.Length
        End Sub
        ''' <summary>A check box takes its new value at once, then CellValueChanged is raised.</summary>
        Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewCheckBoxCell Then Exit Sub
            If IsCurrentCellInEditMode Then EndEdit()
            RaiseEvent CellValueChanged(Me, New ColumnActionEventArgs(ColumnOf(e.ColumnIndex)))
        End Sub
        ''' <summary>
        ''' Turns the editor's text into the column's type and lets UpdatingCell change or refuse it;
        ''' what it decides is stored when the edit ends.
        ''' </summary>
        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            _pending = Nothing
            If e.Cancel OrElse Not IsCurrentCellInEditMode OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim c = ColumnOf(e.ColumnIndex)
            Dim t = If(Columns(e.ColumnIndex).ValueType, GetType(Object))
            Dim v As Object = e.FormattedValue
            Dim lv = If(TypeOf v Is String, c.ListValue(CStr(v)), Nothing)
            v = ToValue(If(lv, v), t)
            Dim old = Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Dim a As New UpdatingCellEventArgs(c, v, old)
            RaiseEvent UpdatingCell(Me, a)
            If a.Cancel Then
                _pending = New Object() {e.RowIndex, e.ColumnIndex, old, _dirtyRow, _placeholder, _adding}
            ElseIf Not Object.Equals(a.Value, v) Then
                _pending = New Object() {e.RowIndex, e.ColumnIndex, ToValue(a.Value, t)}
            End If
        End Sub
        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            Dim p = _pending
            _pending = Nothing
            If p IsNot Nothing AndAlso p(0) = e.RowIndex AndAlso p(1) = e.ColumnIndex AndAlso e.RowIndex < Rows.Count Then
                Rows(e.RowIndex).Cells(e.ColumnIndex).Value = If(p(2), DBNull.Value)
                ' A refused value leaves the record as unchanged as it was.
                If p.Length > 3 Then _dirtyRow = p(3) : _placeholder = p(4) : _adding = p(5)
            End If
            MyBase.OnCellEndEdit(e)
        End Sub
        ''' <summary>A value in the given type when it converts; an empty text or Nothing is DBNull.</summary>
        Friend Shared Function ToValue(ByVal v As Object, ByVal t As Type) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is String AndAlso CStr(v).Trim() = "" AndAlso t IsNot GetType(String) Then Return DBNull.Value
            If t Is Nothing OrElse t Is GetType(Object) OrElse t.IsInstanceOfType(v) Then Return v
            t = If(Nullable.GetUnderlyingType(t), t)
            Try
                If t Is GetType(Boolean) AndAlso IsNumeric(v) Then Return CDbl(v) <> 0
                Return Convert.ChangeType(v, t)
            Catch ex As Exception
                Return v
            End Try
        End Function
        ''' <summary>A value the column cannot take keeps its editor open instead of a message box.</summary>
        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            MyBase.OnDataError(False, e)
            e.ThrowException = False
        End Sub
#End Region

#Region "Custom and list edits"
        ''' <summary>Asks the form for its control through InitCustomEdit and puts it over the cell.</summary>
        Private Sub StartCustomEdit()
            If Not IsCurrentCellInEditMode OrElse _custom IsNot Nothing Then Exit Sub
            Dim a As New InitCustomEditEventArgs(ColumnOf(CurrentCellAddress.X), CurrentCell.Value)
            RaiseEvent InitCustomEdit(Me, a)
            If a.EditControl IsNot Nothing Then HostEditor(a.EditControl)
        End Sub
        Private Sub StartListEdit()
            If Not IsCurrentCellInEditMode OrElse _custom IsNot Nothing Then Exit Sub
            Dim c = ColumnOf(CurrentCellAddress.X)
            If _customList Is Nothing Then _customList = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
            _customList.Items.Clear()
            For Each it In c.EditValueList
                _customList.Items.Add(it)
            Next
            Dim cur = c.ListText(CurrentCell.Value)
            For i As Integer = 0 To _customList.Items.Count - 1
                If DirectCast(_customList.Items(i), GridEXValueListItem).Text = cur Then _customList.SelectedIndex = i
            Next
            HostEditor(_customList)
        End Sub
        Private Sub HostEditor(ByVal ctl As Control)
            _custom = ctl
            _customParent = ctl.Parent : _customBounds = ctl.Bounds : _customVisible = ctl.Visible
            Dim r = GetCellDisplayRectangle(CurrentCellAddress.X, CurrentCellAddress.Y, False)
            ctl.Parent = Me
            ctl.SetBounds(r.X, r.Y, r.Width, Math.Max(r.Height, ctl.Height))
            ctl.Visible = True
            ctl.BringToFront()
            ctl.Focus()
            AddHandler ctl.Leave, AddressOf CustomLeave
            AddHandler ctl.KeyDown, AddressOf EditorKeyDown
        End Sub
        Private Sub CustomLeave(ByVal sender As Object, ByVal e As EventArgs)
            EndCustom(True)
        End Sub
        ''' <summary>
        ''' Puts the control back where it came from. A custom edit's value comes from EndCustomEdit,
        ''' a list edit's from the chosen item; it goes through the cell's editor like typed text.
        ''' </summary>
        Private Sub EndCustom(ByVal commit As Boolean)
            Dim ctl = _custom
            If ctl Is Nothing Then Exit Sub
            _custom = Nothing
            RemoveHandler ctl.Leave, AddressOf CustomLeave
            RemoveHandler ctl.KeyDown, AddressOf EditorKeyDown
            Dim value As Object = Nothing
            If commit Then
                If ctl Is _customList Then
                    Dim it = TryCast(_customList.SelectedItem, GridEXValueListItem)
                    commit = it IsNot Nothing
                    If commit Then value = it.Value
                Else
                    Dim a As New EndCustomEditEventArgs(ColumnOf(CurrentCellAddress.X), CurrentCell.Value, ctl)
                    RaiseEvent EndCustomEdit(Me, a)
                    value = a.Value
                End If
            End If
            ctl.Visible = _customVisible
            ctl.Parent = _customParent
            ctl.Bounds = _customBounds
            Focus()
            If Not IsCurrentCellInEditMode Then Exit Sub
            If commit Then
                Dim t = TryCast(EditingControl, TextBox)
                If t IsNot Nothing Then t.Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
                NotifyCurrentCellDirty(True)
                EndEdit()
            Else
                CancelEdit()
                EndEdit()
            End If
        End Sub
#End Region

#Region "Records"
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex < 0 OrElse e.RowIndex <> CurrentCellAddress.Y Then Exit Sub
            _dirtyRow = e.RowIndex
            If IsNewRecordLine(e.RowIndex) AndAlso _placeholder IsNot Nothing Then _adding = _placeholder : _placeholder = Nothing
        End Sub
        ''' <summary>Leaving a changed record stores it first; a refused record keeps the grid on it.</summary>
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If rowIndex <> CurrentCellAddress.Y AndAlso CurrentCellAddress.Y >= 0 AndAlso Not _inRecordEvent Then
                If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return False
                If Not CommitRecord() Then Return False
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function
        ''' <summary>Focus leaving the grid stores the changed record too.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If _custom Is Nothing AndAlso (Not IsCurrentCellInEditMode OrElse EndEdit()) Then CommitRecord()
            MyBase.OnLeave(e)
        End Sub
        ''' <summary>Raises AddingRecord (a new record) or UpdatingRecord for a changed current record.</summary>
        Private Function CommitRecord() As Boolean
            Dim r = CurrentCellAddress.Y
            If _inRecordEvent OrElse r < 0 OrElse r >= Rows.Count OrElse r <> _dirtyRow OrElse Rows(r).IsNewRow Then Return True
            Dim a As New CancelEventArgs
            _inRecordEvent = True
            Try
                If r = _newRow OrElse IsAdding(r) Then
                    RaiseEvent AddingRecord(Me, a)
                Else
                    RaiseEvent UpdatingRecord(Me, a)
                End If
            Finally
                _inRecordEvent = False
            End Try
            If a.Cancel Then Return False
            _dirtyRow = -1 : _newRow = -1
            If IsAdding(r) Then _adding = Nothing : SetAddNew()
            Return True
        End Function
        Private Function IsAdding(ByVal r As Integer) As Boolean
            Dim rv = TryCast(Rows(r).DataBoundItem, DataRowView)
            Return rv IsNot Nothing AndAlso (rv.IsNew OrElse (_adding IsNot Nothing AndAlso rv.Row Is _adding))
        End Function
#End Region

#Region "Keys"
        ''' <summary>An editor's keys where the runtime gives them to the editor rather than to the grid.</summary>
        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If EditorKey(e.KeyData) Then e.Handled = True : e.SuppressKeyPress = True
        End Sub
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            Return EditorKey(keyData) OrElse (_custom Is Nothing AndAlso MyBase.ProcessDialogKey(keyData))
        End Function
        ''' <summary>
        ''' While a custom edit is open, Enter or Tab ends it (then moves on when EnterKeyBehavior is
        ''' NextCell), Escape drops it, and other keys are the control's own.
        ''' </summary>
        Private Function EditorKey(ByVal keyData As Keys) As Boolean
            If _custom IsNot Nothing Then
                Select Case keyData
                    Case Keys.Enter, Keys.Tab
                        EndCustom(True)
                        If EnterKeyBehavior = EnterKeyBehavior.NextCell Then MoveToNextCell()
                        Return True
                    Case Keys.Escape
                        EndCustom(False)
                        Return True
                End Select
                Return False
            End If
            If keyData = Keys.Enter AndAlso EnterKeyBehavior = EnterKeyBehavior.NextCell Then
                MoveToNextCell()
                Return True
            End If
            Return False
        End Function
        ''' <summary>Delete asks DeletingRecords once for all selected records before they go.</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Delete AndAlso AllowUserToDeleteRows AndAlso Not IsCurrentCellInEditMode AndAlso SelectedRows.Count > 0 Then
                Dim a As New CancelEventArgs
                RaiseEvent DeletingRecords(Me, a)
                If a.Cancel Then Return True
                _dirtyRow = -1
            End If
            If e.KeyData = Keys.Enter AndAlso EnterKeyBehavior = EnterKeyBehavior.NextCell AndAlso _custom Is Nothing Then
                MoveToNextCell()
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
        ''' <summary>Commits the cell and goes to the next visible cell, at a record's end to the next record's first.</summary>
        Private Sub MoveToNextCell()
            If CurrentCell Is Nothing Then Exit Sub
            If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Exit Sub
            Dim r = CurrentCellAddress.Y
            Dim shown = (From c As DataGridViewColumn In Columns Where c.Visible Order By c.DisplayIndex).ToList()
            Dim i = shown.IndexOf(Columns(CurrentCellAddress.X))
            Dim nc = If(i + 1 < shown.Count, shown(i + 1), Nothing)
            If nc Is Nothing Then
                nc = shown.FirstOrDefault()
                r += 1
            End If
            If nc Is Nothing OrElse r >= Rows.Count Then Exit Sub
            Try
                CurrentCell = Rows(r).Cells(nc.Index)
            Catch ex As InvalidOperationException
                ' The record refused to be left.
            End Try
        End Sub
#End Region
    End Class
End Namespace
