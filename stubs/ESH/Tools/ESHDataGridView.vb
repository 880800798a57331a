' Stand-in for the ESH.Tools grid panel (ESHDataGridView): a find bar, a Janus GridEX and a totals line.
Namespace ESH.Tools
    Public Class ESHDataGridView
        Inherits System.Windows.Forms.Panel
        Public Event CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        Public Event AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs)
        Public Event EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)
        Public Event InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs)
        Public Event EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs)
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Public ReadOnly Property Grid As New Janus.Windows.GridEX.GridEX With {.Dock = DockStyle.Fill}
        Private ReadOnly Top_Bar As New Panel With {.Dock = DockStyle.Top, .Height = 28}
        Private WithEvents Find_Box As New System.Windows.Forms.TextBox With {.Dock = DockStyle.Right, .Width = 200}
        Private ReadOnly Sum_Line As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft, .Visible = False}
        Private Sum_Cols As New List(Of Integer)
        ''' <summary>The connection the form's queries run on; the queries go through the data bank given to Set_New.</summary>
        Public Property xCon As Object
        Public Property Toolbar_Expand As Boolean

        Public Sub New()
            Top_Bar.Controls.Add(Find_Box)
            Controls.Add(Grid) : Controls.Add(Sum_Line) : Controls.Add(Top_Bar)
            AddHandler Grid.CellValueChanged, Sub(s As Object, e As Janus.Windows.GridEX.ColumnActionEventArgs) RaiseEvent CellValueChanged(Me, e)
            AddHandler Grid.AddingRecord, Sub(s As Object, e As System.ComponentModel.CancelEventArgs) RaiseEvent AddingRecord(Me, e)
            AddHandler Grid.UpdatingRecord, Sub(s As Object, e As System.ComponentModel.CancelEventArgs) RaiseEvent UpdatingRecord(Me, e)
            AddHandler Grid.DeletingRecords, Sub(s As Object, e As System.ComponentModel.CancelEventArgs) RaiseEvent DeletingRecords(Me, e)
            AddHandler Grid.UpdatingCell, Sub(s As Object, e As Janus.Windows.GridEX.UpdatingCellEventArgs) RaiseEvent UpdatingCell(Me, e)
            AddHandler Grid.EditingCell, Sub(s As Object, e As Janus.Windows.GridEX.EditingCellEventArgs) RaiseEvent EditingCell(Me, e)
            AddHandler Grid.InitCustomEdit, Sub(s As Object, e As Janus.Windows.GridEX.InitCustomEditEventArgs) RaiseEvent InitCustomEdit(Me, e)
            AddHandler Grid.EndCustomEdit, Sub(s As Object, e As Janus.Windows.GridEX.EndCustomEditEventArgs) RaiseEvent EndCustomEdit(Me, e)
            AddHandler Grid.SelectionChanged, Sub(s As Object, e As EventArgs) RaiseEvent SelectionChanged(Me, e)
            AddHandler Grid.KeyDown, Sub(s As Object, e As KeyEventArgs) OnKeyDown(e)
            AddHandler Grid.DoubleClick, Sub(s As Object, e As EventArgs) OnDoubleClick(e)
            AddHandler Grid.CellValueChanged, Sub(s As Object, e As Janus.Windows.GridEX.ColumnActionEventArgs) Show_Sums()
            AddHandler DG.RowsRemoved, Sub() Show_Sums()
            AddHandler DG.CellEndEdit, Sub() Show_Sums()
        End Sub
        Private ReadOnly Property DG As DataGridView
            Get
                Return Grid
            End Get
        End Property

        ''' <summary>Shows the rows of a SELECT; Is_Sum with Sum1/Sum2 (column positions) adds their totals below.</summary>
        Public Sub Initialize(ByVal SQL As String, Optional ByVal Is_Sum As Boolean = False, Optional ByVal Sum1 As String = "", _
                              Optional ByVal Sum2 As String = "", Optional ByVal Main_Name As String = "", Optional ByVal Sum3 As Integer = -1, _
                              Optional ByVal Param As Object = Nothing, Optional ByVal Sum4 As String = "")
            Initialize_DB(If(Set_New.Table(Me, SQL), New DataTable), Is_Sum, Sum1, Sum2, Main_Name, Sum3, Param, Sum4)
        End Sub
        Public Sub Initialize_DB(ByVal DT As DataTable, Optional ByVal Is_Sum As Boolean = False, Optional ByVal Sum1 As String = "", _
                              Optional ByVal Sum2 As String = "", Optional ByVal Main_Name As String = "", Optional ByVal Sum3 As Integer = -1, _
                              Optional ByVal Param As Object = Nothing, Optional ByVal Sum4 As String = "")
            Grid.DataSource = DT
            Sum_Cols.Clear()
            If Is_Sum Then
                For Each S As Object In New Object() {Sum1, Sum2, Sum3, Sum4}
                    If (S & "") <> "" AndAlso Val(S) >= 0 AndAlso Val(S) < DT.Columns.Count Then Sum_Cols.Add(CInt(Val(S)))
                Next
            End If
            For Each I As Integer In Sum_Cols
                DG.Columns(I).DefaultCellStyle.Format = "#,##0.####"
            Next
            ReadOnlyAll = True
            Sum_Line.Visible = Sum_Cols.Count > 0
            Show_Sums()
        End Sub
        Private Sub Show_Sums()
            If Sum_Cols.Count = 0 Then Exit Sub
            Dim T As New List(Of String)
            For Each I As Integer In Sum_Cols
                If I >= DG.Columns.Count Then Continue For
                Dim S As Double = 0
                For Each R As DataGridViewRow In DG.Rows
                    If Not R.IsNewRow AndAlso IsNumeric(R.Cells(I).Value) Then S += CDbl(R.Cells(I).Value)
                Next
                T.Add(DG.Columns(I).HeaderText & ": " & S.ToString("#,##0.####"))
            Next
            Sum_Line.Text = String.Join("     ", T)
        End Sub

        Public ReadOnly Property Columns As Janus.Windows.GridEX.GridEXColumnCollection
            Get
                Return Grid.RootTable.Columns
            End Get
        End Property
        ''' <summary>The records (not the empty row for a new one).</summary>
        Public ReadOnly Property Rows As Janus.Windows.GridEX.GridEXRow()
            Get
                Return Grid.GetRows()
            End Get
        End Property
        ''' <summary>Rows shown, with the empty row for a new record when adding is allowed.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DG.Rows.Count
            End Get
        End Property
        Public ReadOnly Property CurrentValue(ByVal Column As Object) As Object
            Get
                Dim R As Integer = DG.CurrentCellAddress.Y
                If R < 0 OrElse R >= DG.Rows.Count Then Return Nothing
                Return DG.Rows(R).Cells(Grid.RootTable.Columns(Column).Index).Value
            End Get
        End Property
        Public Property CurrentRowIndex As Integer
            Get
                Return DG.CurrentCellAddress.Y
            End Get
            Set(ByVal value As Integer)
                If value >= 0 Then Grid.Row = value
            End Set
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return CurrentRowIndex
            End Get
            Set(ByVal value As Integer)
                CurrentRowIndex = value
            End Set
        End Property
        Public Property DataSource As Object
            Get
                Return DG.DataSource
            End Get
            Set(ByVal value As Object)
                DG.DataSource = value
            End Set
        End Property
        ''' <summary>Whether a column can be edited; a grid starts with every column read-only.</summary>
        Public Property [ReadOnly](ByVal Column As Integer) As Boolean
            Get
                Return DG.Columns(Column).ReadOnly
            End Get
            Set(ByVal value As Boolean)
                If Not value Then DG.ReadOnly = False
                DG.Columns(Column).ReadOnly = value
            End Set
        End Property
        Public Property ReadOnlyAll As Boolean
            Get
                Return DG.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                DG.ReadOnly = value
                For Each C As DataGridViewColumn In DG.Columns
                    C.ReadOnly = value
                Next
            End Set
        End Property
        ''' <summary>Widths of the columns in order, e.g. "100,200,80".</summary>
        Public Sub Resize_Grid(ByVal Widths As String, Optional ByVal Param As String = "")
            Dim W() As String = Widths.Split(","c)
            For I As Integer = 0 To Math.Min(W.Length, DG.Columns.Count) - 1
                If Val(W(I)) > 0 Then DG.Columns(I).Width = CInt(Val(W(I)))
            Next
        End Sub
        ''' <summary>Colours the records whose column Column meets the condition (only the cell of
        ''' Paint_Column when it is given).</summary>
        Public Sub Row_Style(ByVal Column As Integer, ByVal Condition As Janus.Windows.GridEX.ConditionOperator, ByVal Value As Object, _
                             Optional ByVal Value2 As Object = Nothing, Optional ByVal Paint_Column As Integer = -1, Optional ByVal Color As Color = Nothing)
            If Column < 0 OrElse Column >= DG.Columns.Count Then Exit Sub
            Dim F As New Janus.Windows.GridEX.GridEXFormatCondition(Grid.RootTable.Columns(Column), Condition, Value, Value2)
            If Paint_Column >= 0 AndAlso Paint_Column < DG.Columns.Count Then F.TargetColumn = Grid.RootTable.Columns(Paint_Column)
            F.FormatStyle.BackColor = Color
            Grid.RootTable.FormatConditions.Add(F)
        End Sub
        ''' <summary>A number column: separators, its colour and its total (Func) on the totals line.</summary>
        Public Sub Format_Number(ByVal Column As Integer, ByVal Caption As String, ByVal Func As Janus.Windows.GridEX.AggregateFunction, ByVal Color As Color)
            If Column < 0 OrElse Column >= DG.Columns.Count Then Exit Sub
            DG.Columns(Column).DefaultCellStyle.Format = "#,##0.####"
            DG.Columns(Column).DefaultCellStyle.ForeColor = Color
            Grid.RootTable.Columns(Column).AggregateFunction = Func
            If Func <> Janus.Windows.GridEX.AggregateFunction.None AndAlso Not Sum_Cols.Contains(Column) Then Sum_Cols.Add(Column)
            Sum_Line.Visible = True
            Show_Sums()
        End Sub
        Public Property RowHeaders As Janus.Windows.GridEX.InheritableBoolean
            Get
                Return Grid.RowHeaders
            End Get
            Set(ByVal value As Janus.Windows.GridEX.InheritableBoolean)
                Grid.RowHeaders = value
            End Set
        End Property
        Public Property VisualStyle As Janus.Windows.GridEX.VisualStyle
            Get
                Return Grid.VisualStyle
            End Get
            Set(ByVal value As Janus.Windows.GridEX.VisualStyle)
                Grid.VisualStyle = value
            End Set
        End Property
        Public Property Visible_Top_Tools As Boolean
            Get
                Return Top_Bar.Visible
            End Get
            Set(ByVal value As Boolean)
                Top_Bar.Visible = value
            End Set
        End Property
        Public Property Find_Visible As Boolean
            Get
                Return Find_Box.Visible
            End Get
            Set(ByVal value As Boolean)
                Find_Box.Visible = value
            End Set
        End Property
        ''' <summary>Text to find: only the records with it in some column are shown.</summary>
        Public Property Find_text As String
            Get
                Return Find_Box.Text
            End Get
            Set(ByVal value As String)
                Find_Box.Text = value
            End Set
        End Property
        Private Sub Find_Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Find_Box.TextChanged
            Dim DT As DataTable = TryCast(DG.DataSource, DataTable)
            If DT Is Nothing Then Exit Sub
            Dim W As New List(Of String)
            Dim F As String = Find_Box.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
            If F <> "" Then
                For Each C As DataColumn In DT.Columns
                    W.Add("Convert([" & C.ColumnName.Replace("]", "\]") & "], 'System.String') LIKE '%" & F & "%'")
                Next
            End If
            DT.DefaultView.RowFilter = String.Join(" OR ", W)
            Show_Sums()
        End Sub
    End Class
End Namespace
