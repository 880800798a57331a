Public Class Frm_Select
    ''' <summary>
    ''' The caller sets these public strings before showing the form; TextBox_TextChanged splices
    ''' them straight into SQL, with Name_Fild as the table, Name_ID as the ordering column and
    ''' Name_Name as the searched column.
    ''' </summary>
    Public Name_Fild As String
    Public Name_ID As String
    Public Me_Caption As String
    Public Name_Name As String
    Public MeName As String
    ''' <summary>
    ''' This is appended right after the Like clause, so it must be empty or start with a connector
    ''' such as " And ".
    ''' </summary>
    Public x_SQL_Filter As String
    Public SQL_Select As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = Replace(Me_Caption, ":", "")
        ' This first load runs with an empty search box, so Like '%%' matches every row whose name
        ' is not null.
        TextBox_TextChanged(TextBox1, Nothing)

        ' Queues a Down and then an Up keystroke to the focused control, so the net cursor
        ' position is unchanged.
        System.Windows.Forms.SendKeys.Send("{DOWN}")
        System.Windows.Forms.SendKeys.Send("{UP}")
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then DGW.Focus()
    End Sub


    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Quotes are doubled, so typing O'Neil becomes Like '%O''Neil%'. The radif row number is
        ' column 0, so the code column from SQL_Select sits at column 1, which the select, edit
        ' and delete handlers read.
        SMA("Select ROW_NUMBER() OVER(ORDER BY " & Name_ID & ") as 'radif', " & SQL_Select & " From " & Name_Fild & " Where " & Name_Name & " Like '%" & Replace(TextBox1.Text, "'", "''") & "%' " & x_SQL_Filter & " Order By " & Name_ID)
    End Sub

    Sub SMA(Sql_str As String)
        ' Widths are set only when the load succeeds, and the grid needs at least three columns.
        ' On a 500-pixel grid they become 50, 100 and 300.
        If E_Data.SMA(Me, DGW, Sql_str, -1, -1) Then
            With DGW
                .Columns(0).HeaderText = "رديف"
                .Columns(0).Width = .Width * 0.1
                .Columns(1).Width = .Width * 0.2
                .Columns(2).Width = .Width * 0.6
            End With
        End If
    End Sub

    Sub CmdSelect_Click(sender As Object, e As EventArgs) Handles CmdSelect.Click
        If DGW.Rows.Count < 1 Then Exit Sub
        If DGW.CurrentRow.Cells(1).Value = Nothing Then Exit Sub

        ' Setting DialogResult closes a modal dialog and returns Yes to the caller.
        Code_Select = Val(DGW.CurrentRow.Cells(1).Value)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub DGW_KeyDown(sender As Object, e As KeyEventArgs) Handles DGW.KeyDown
        ' Clearing the box fires TextChanged, which reloads the full list.
        If e.KeyCode = Keys.Delete Then TextBox1.Clear()

        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always selects. Plain Enter selects only when the select button is
            ' visible, and otherwise opens the row for editing.
            If e.Control = True Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else
                If CmdSelect.Visible = True Then
                    CmdSelect_Click(CmdSelect, Nothing)
                Else
                    CmdEdit_Click(CmdEdit, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub DGW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DGW.KeyPress
        ' These keys let the user keep typing the search while the grid has focus, and each change
        ' requeries.
        If e.KeyChar = Chr(Keys.Back) AndAlso Len(TextBox1.Text) > 0 Then TextBox1.Text = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1)

        If Char.IsLetterOrDigit(e.KeyChar) Then TextBox1.Text &= e.KeyChar.ToString
    End Sub

    Sub CmdNew_Click(sender As Object, e As EventArgs) Handles CmdNew.Click
        ' Because the form is held as Object, its properties are resolved at run time. Code_Data
        ' set to Nothing marks a new record.
        Dim frm As Object = New Frm_New_Select()
        frm.Name_Fild = Name_Fild
        frm.Name_ID = Name_ID
        frm.Name_Name = Name_Name
        frm.me_Caption = Me_Caption
        frm.MeName = MeName
        frm.Code_Data = Nothing
        If frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then TextBox_TextChanged(TextBox1, Nothing)
    End Sub

    Sub CmdEdit_Click(sender As Object, e As EventArgs) Handles CmdEdit.Click
        If DGW.RowCount = 0 Then Exit Sub

        Dim frm As Object = New Frm_New_Select()
        frm.Name_Fild = Name_Fild
        frm.Name_ID = Name_ID
        frm.Name_Name = Name_Name
        frm.me_Caption = Me_Caption
        frm.MeName = MeName
        frm.Code_Data = Val(DGW.CurrentRow.Cells(1).Value)
        If frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then TextBox_TextChanged(TextBox1, Nothing)
    End Sub

    Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If DGW.RowCount = 0 Then Exit Sub

        If E_Data.MsgBox_Delete(Me, Name_Fild, Name_ID, CStr(Val(DGW.CurrentRow.Cells(1).Value)), "", "", True, False) = True Then TextBox_TextChanged(TextBox1, Nothing)
    End Sub

End Class
