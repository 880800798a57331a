''' <summary>
''' Lists the rows of one of three detail tables and lets the user pick, add, edit or delete them.
''' The caller sets TableCode (0, 1 or 2), TableName and, for codes 1 and 2, Price_Kol and
''' Price_Aghlam before the form loads. SMA then chooses the key column and the form kind, fills the
''' grid DGW through E_Data.SMA and lays out its columns. Column 1 always holds the hidden row key.
''' Select returns that key through Code_Select with DialogResult Yes. New, edit and delete run
''' permission checks, open the matching editor or delete prompt, and call SMA again to reload when
''' it reports success.
''' </summary>
Public Class Frm_A_T_List
    ''' <summary>
    ''' Only 0, 1 and 2 are handled. Any other value leaves Code_Fild and Noe_form unset and the
    ''' grid empty.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Concatenated directly into every query and passed to the editors and to the delete prompt.
    ''' </summary>
    Public TableName As String
    ''' <summary>
    ''' Key column name handed to MsgBox_Delete.
    ''' </summary>
    Dim Code_Fild As String
    Dim Noe_form As Z_SH.Ze_Noe_Main
    ''' <summary>
    ''' Written into the SQL text with the invariant culture, so 1234.5 is sent as "1234.5" even
    ''' under a locale that writes "1234,5".
    ''' </summary>
    Public Price_Kol As Double
    Public Price_Aghlam As Double 'jam mablagh aghlam

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMA()
        ' Sends Down then Up to the focused control. On the grid this steps the current row
        ' forward and back.
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub
    Public Sub SMA()
        Select Case Val(TableCode)
            Case 0
                Code_Fild = "ID_KVH"
                Noe_form = Z_SH.Ze_Noe_Main.zn_A_T_Vahed
                SMA_Vahed()
            Case 1
                Code_Fild = "ID_FAV"
                Noe_form = Z_SH.Ze_Noe_Main.zn_A_T_Vizitor
                SMA_Vizitor()
            Case 2
                Code_Fild = "ID_FHZ"
                Noe_form = Z_SH.Ze_Noe_Main.zn_A_T_Hazine
                SMA_Hazine()

        End Select

    End Sub
    Private Sub SMA_Hazine()
        Dim SQL As String = ""

        Me.Width = 700
        Me.Text = "هزينه هاي فاكتور"

        ' Yields the row number, the hidden key, two names, Darsad as real, and Price from
        ' dbo.VH_Jame over ravesh, Darsad and both totals. The join keeps only rows whose Code_AHZ
        ' exists in A_T_Hazine.
        SQL = "Select ROW_NUMBER() OVER(ORDER BY ID_FHZ) as 'radif',ID_FHZ,Name_AHZ,Name_FHZ, Convert(real,Darsad), dbo.VH_Jame(ravesh,Darsad," & Price_Kol.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Price_Aghlam.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") as Price  From " & TableName & " Inner Join A_T_Hazine ON " & TableName & ".Code_AHZ = A_T_Hazine.Code_AHZ Order By ID_FHZ"
        ' When loading fails, the column setup is skipped, because the indexed columns may not
        ' exist.
        If (E_Data.SMA(Me, DGW, SQL, -1, -1) = False) Then Exit Sub

        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(2).HeaderText = "نام هزينه"
            .Columns(3).HeaderText = "شرح هزينه"
            .Columns(4).HeaderText = "مبلغ/درصد"
            .Columns(5).HeaderText = "مبلغ از فاكتور"

            ' Widths are fractions of the grid width. For example, a 680-pixel grid gives column 0
            ' a width of 34.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Columns(1).MinimumWidth : .Columns(1).Visible = False
            .Columns(2).Width = .Width * 0.2
            .Columns(3).Width = .Width * 0.4
            .Columns(4).Width = .Width * 0.15
            .Columns(5).Width = .Width * 0.15
        End With

    End Sub
    Private Sub SMA_Vizitor()
        Dim SQL As String = ""

        Me.Text = "واسطه هاي فروش"

        ' Same shape as the cost query, except columns 2 and 3 are the code and name from
        ' A_T_Vizitor.
        SQL = "Select ROW_NUMBER() OVER(ORDER BY ID_FAV) as 'radif',ID_FAV,A_T_Vizitor.Code_AV,Name_AV, Convert(real,Darsad),dbo.VH_Jame(ravesh,Darsad," & Price_Kol.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Price_Aghlam.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") as Price From " & TableName & " Inner Join A_T_Vizitor ON " & TableName & ".Code_AV = A_T_Vizitor.Code_AV Order By ID_FAV"
        If (E_Data.SMA(Me, DGW, SQL, -1, -1) = False) Then Exit Sub

        ' Here the form width is set after loading, so the column widths below use the grid width
        ' as it stands at that point.
        Me.Width = 600
        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(2).HeaderText = "كد واسطه"
            .Columns(3).HeaderText = "نام واسطه"
            .Columns(4).HeaderText = "مبلغ/درصد"
            .Columns(5).HeaderText = "مبلغ كل"

            .Columns(0).Width = .Width * 0.1
            .Columns(1).Width = .Columns(1).MinimumWidth : .Columns(1).Visible = False
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.33
            .Columns(4).Width = .Width * 0.2
            .Columns(5).Width = .Width * 0.2
        End With

    End Sub
    Private Sub SMA_Vahed()
        Dim SQL As String = ""

        Me.Text = "واحد هاي فرعي"

        SQL = "Select ROW_NUMBER() OVER(ORDER BY ID_KVH) as 'radif',ID_KVH,Num_KVH, Code_VH, Zarib, Tolerans From " & TableName & " Order By ID_KVH"
        ' Any Code_K from this table that is already used in A_Faktor_DTL hides Delete and Edit.
        ' Nothing shown turns them back on after a reload.
        If (E_Data.Find_Data(Me, "Select Code_K From A_Faktor_DTL Where Code_K in(Select Code_K From " & TableName & ")") <> Nothing) Then
            cmdDelete.Visible = False
            CmdEdit.Visible = False
        End If

        If (E_Data.SMA(Me, DGW, SQL, -1, -1) = False) Then Exit Sub

        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(2).HeaderText = "ضريب"
            .Columns(3).HeaderText = "واحد سنجش"
            .Columns(4).HeaderText = "متغير"
            .Columns(5).HeaderText = "تلرانس"

            .Columns(0).Width = .Width * 0.1
            .Columns(1).Width = .Columns(1).MinimumWidth
            .Columns(1).Visible = False
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.4
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.2
        End With

    End Sub

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Column 1 is the key. Rows with a zero or non-numeric key are not returned.
        If (DGW.Rows.Count <= 0) Then Exit Sub
        If CmdSelect.Visible = False Then Exit Sub
        If (Val(DGW.CurrentRow.Cells(1).Value)) > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            ' Code_Select is not declared here. The opener reads it after seeing DialogResult Yes.
            Code_Select = Val(DGW.CurrentRow.Cells(1).Value)
            Me.Close()
        End If
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter handled stops the grid's own Enter handling. Enter then selects when
            ' the Select button is visible, and edits otherwise.
            e.Handled = True
            If (CmdSelect.Visible = True) Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else
                CmdEdit_Click(CmdEdit, Nothing)
            End If
        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' The visibility check also blocks calls made directly, not only clicks.
        If CmdNew.Visible = False Then Exit Sub

        ' The general "new" right is checked first, then the right for this form kind, keyed by
        ' the enum name of Noe_form.
        If (ESH_User.Mdl_User_New() = False) Then Exit Sub
        If (ESH_User.Mdl_User_FormS(Me.Noe_form.ToString, True) = False) Then Exit Sub

        Select Case Noe_form
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vahed
                ' Nothing is passed as the key for a new record. The list reloads only when the
                ' editor closes with Yes.
                If (MDL_Form_Load(Me, New Frm_A_T_Vahed_N, Nothing, TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vizitor
                If (MDL_Form_Load(Me, New Frm_A_Vizit, Nothing, TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hazine
                If (MDL_Form_Load(Me, New Frm_A_Hazine, Nothing, TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()


        End Select

    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If CmdEdit.Visible = False Then Exit Sub
        ' Edit checks for an empty grid before the permission checks. Delete does it after them.
        If (DGW.RowCount = 0) Then Exit Sub

        If (ESH_User.Mdl_User_Edit() = False) Then Exit Sub
        If (ESH_User.Mdl_User_FormS(Me.Noe_form.ToString, True) = False) Then Exit Sub
        Select Case Noe_form
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vahed
                ' Passes the hidden key from column 1 of the current row to the editor.
                If (MDL_Form_Load(Me, New Frm_A_T_Vahed_N, Val(DGW.CurrentRow.Cells(1).Value), TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vizitor
                If (MDL_Form_Load(Me, New Frm_A_Vizit, Val(DGW.CurrentRow.Cells(1).Value), TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hazine
                If (MDL_Form_Load(Me, New Frm_A_Hazine, Val(DGW.CurrentRow.Cells(1).Value), TableName, False, True) = Windows.Forms.DialogResult.Yes) Then Call SMA()


        End Select
    End Sub
    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Visible = False Then Exit Sub
        If (ESH_User.Mdl_User_Delete() = False) Then Exit Sub
        If (ESH_User.Mdl_User_FormS(Me.Noe_form.ToString, True) = False) Then Exit Sub

        If (DGW.Rows.Count <= 0) Then Exit Sub
        ' The prompt receives the table, the key column and the key value. The grid reloads only
        ' when it reports a deletion.
        If (Val(DGW.CurrentRow.Cells(1).Value) > 0) Then
            If (E_Data.MsgBox_Delete(Me, TableName, Code_Fild, Val(DGW.CurrentRow.Cells(1).Value), "", "", True, False)) = True Then
                Call SMA()
            End If
        End If
    End Sub
End Class
