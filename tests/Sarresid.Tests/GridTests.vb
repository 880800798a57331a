Imports System.ComponentModel
Imports Janus.Windows.GridEX

''' <summary>The grid's edit events that the voucher and petty-cash forms rest on.</summary>
Public Class GridTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from this two-row table on a
    ''' fresh grid. Dispose closes the form afterwards.
    ''' </summary>
    Private ReadOnly _form As New Form
    Private ReadOnly G As New GridEX With {.Dock = DockStyle.Fill}
    Private ReadOnly Dt As New DataTable

    Public Sub New()
        Dt.Columns.Add("Code", GetType(Integer))
        Dt.Columns.Add("Sharh", GetType(String))
        Dt.Rows.Add(1, "a")
        Dt.Rows.Add(2, "b")
        _form.Controls.Add(G)
        _form.Show()
        G.DataSource = Dt
        G.RootTable.AllowEdit = InheritableBoolean.True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
    End Sub
    ''' <summary>
    ''' Selects the cell, types into the editor and ends the edit. Ending the edit is what raises
    ''' UpdatingCell.
    ''' </summary>
    Private Sub Edit(ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        G.CurrentCell = G.Rows(row).Cells(col)
        Assert.True(G.BeginEdit(True))
        G.EditTextBox.Text = text
        G.EndEdit()
    End Sub

    <Fact>
    Public Sub UpdatingCell_Cancel_KeepsTheOldValueAndTheRecordUnchanged()
        Dim updated = 0
        ' Only the value 9 in the Code column is cancelled; other edits pass.
        AddHandler G.UpdatingCell, Sub(s, e) e.Cancel = (e.Column.Key = "Code" AndAlso e.Value = 9)
        AddHandler G.UpdatingRecord, Sub(s, e) updated += 1
        Edit(0, 0, "9")
        Assert.Equal(1, Dt.Rows(0)("Code"))
        ' Leaving the row is what would raise UpdatingRecord. It stays at 0 because the cancelled
        ' cell left the record unchanged.
        G.Row = 1
        Assert.Equal(0, updated)
    End Sub

    <Fact>
    Public Sub UpdatingCell_StoresTheValueTheHandlerGives_ThenLeavingRaisesUpdatingRecord()
        Dim updated = 0
        AddHandler G.UpdatingCell, Sub(s, e) If e.Column.Caption = "Sharh" Then e.Value = UCase(e.Value)
        AddHandler G.UpdatingRecord, Sub(s, e) updated += 1
        Edit(0, 1, "xy")
        Assert.Equal("XY", Dt.Rows(0)("Sharh"))
        G.Row = 1
        Assert.Equal(1, updated)
    End Sub

    <Fact>
    Public Sub EditingCell_Cancel_RefusesTheEdit()
        AddHandler G.EditingCell, Sub(s, e) e.Cancel = True
        G.CurrentCell = G.Rows(0).Cells(1)
        Assert.False(G.BeginEdit(True))
    End Sub

    <Fact>
    Public Sub NewRecordLine_AddingRecordRefusedStaysOnIt_AcceptedAddsTheRecordAndANewLine()
        G.RootTable.AllowAddNew = InheritableBoolean.True
        Dim refuse = True
        ' The handler writes Code 7 into the new row whether or not it refuses, so the accepted
        ' record carries 7.
        AddHandler G.AddingRecord, Sub(s, e)
                                       e.Cancel = refuse
                                       G.CurrentRow.Cells("Code").Value = 7
                                   End Sub
        Assert.Equal(3, G.RowCount)
        Assert.Equal(RowType.NewRecord, G.GetRow(2).RowType)
        Edit(2, 1, "c")
        ' Refused, the grid stays on the new-record line, row 2.
        G.Row = 0
        Assert.Equal(2, G.Row)
        refuse = False
        ' Accepted, the move succeeds and the count becomes 4: the two records, the added record
        ' and a fresh new-record line.
        G.Row = 0
        Assert.Equal(0, G.Row)
        Assert.Equal(4, G.RowCount)
        Assert.Equal(RowType.Record, G.GetRow(2).RowType)
        Assert.Equal(7, G.GetRow(2).Cells("Code").Value)
        Assert.Equal(RowType.NewRecord, G.GetRow(3).RowType)
    End Sub

    <Fact>
    Public Sub FilterRow_KeepsTheRecordsThatHoldItsText()
        ' Only "b" holds the text, so one row remains, the one with Code 2.
        G.FilterRow.Cells("Sharh").Value = "b"
        Assert.Equal(1, G.RowCount)
        Assert.Equal(2, G.GetRow(0).Cells(0).Value)
    End Sub
End Class
