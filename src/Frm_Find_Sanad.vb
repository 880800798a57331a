' Lists rows of HS_Sanad joined with their HS_SSanad lines in the MSH grid, opens the selected row
' for editing, and prints the matching set. Every reload goes through SMA, which remembers the
' grid row and calls SMA_S_F_Asnad, then restores a row. SMA_S_F_Asnad builds the query from the
' row limit in ComboBox2 plus the clause from Filter_SQL. After loading, it hides the raw code
' columns, sets dropdown filters and applies colours read from HS_Setting through Mdl_x_Color. The
' colour styles depend on the column order of the SELECT, and the constructor's Code_Edit decides
' which row is selected after the first load.
Imports RALVELIN.Data
Imports RALVELIN.Public
Public Class Frm_Find_Sanad
    ''' <summary>
    ''' Set to "SMA_S_F_Asnad" before each grid load and passed to MSH.Initialize as its last
    ''' argument.
    ''' </summary>
    Dim MainName As String

#Region "'Dclr Variable'"
    ''' <summary>
    ''' While True, CmdEdit_Click first requires Mdl_User_Edit to pass; nothing in this class sets
    ''' it to False.
    ''' </summary>
    Dim is_User As Boolean = True
#End Region

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Code_Edit picks the row to select after a load when no row was selected before.
    ''' </summary>
    Dim Code_Edit As Object, x_SQL As String
    ''' <summary>
    ''' Checks the form permission for zn_S_F_Asnad and disposes the form when Mdl_User_FormS
    ''' returns False, then stores the arguments.
    ''' </summary>
    Public Sub New(Optional ByVal Code_Edit As Long = 0, _
                   Optional ByVal x_SQL As String = Nothing)

        If Not RALVELIN_User.Mdl_User_FormS(Ze_Noe_Main.zn_S_F_Asnad.ToString) Then
            Me.Dispose()
        End If

        Me.Code_Edit = Code_Edit
        Me.x_SQL = x_SQL

        ' InitializeComponent creates MSH, so the grid's connection can be assigned only after
        ' this call.
        Call InitializeComponent()

        'Add any initialization after InitializeComponent().
        MSH.xCon = E_Data.Con

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first row-limit entry gives ComboBox2.Text a value for the TOP clause
        ' before SMA builds the query; if this changes the index, the SelectedIndexChanged handler
        ' loads the grid as well.
        ComboBox2.SelectedIndex = 0
        Call SMA()
        MSH.Focus()
    End Sub

    ''' <summary>
    ''' Double-click and Enter in the grid both route to CmdEdit_Click, so they pass the same
    ''' checks.
    ''' </summary>
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        Call CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then Call CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    ''' <summary>
    ''' Reads HS_Setting, converts each stored Win32 colour with ColorTranslator.FromWin32, and
    ''' registers conditional row styles on MSH; if Open_Data returns False or the table is empty,
    ''' no style is added.
    ''' </summary>
    Private Sub Mdl_x_Color(ByVal xS)

        Dim x_Color As New DataSet

        If Not E_Data.Open_Data(Me, x_Color, "Select * From HS_Setting") Then Exit Sub
        Dim tb As DataTable = x_Color.Tables(0)

        ' Only row 0 is read, so extra rows in HS_Setting have no effect.
        If tb.Rows.Count = 0 Then Exit Sub


        Dim _C_Ebtal, _C_Shakhsi, _C_Moghat, _C_Ghatie, _C_Daem As Color
        Dim _C_Maly, _C_Khazaneh, _C_Anbar, _C_Khadamat, _C_Hoghogh, _C_User_Admin As Color
        Dim _C_User_ModirMaly, _C_User_Hesabdar, _C_User_Karbar, _C_NotTaraz As Color

        _C_Shakhsi = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zn_Hs_Shakhsi")))
        _C_Moghat = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zn_Hs_Movaghat")))
        _C_Ghatie = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zn_Hs_Ghatie")))
        _C_Daem = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zn_Hs_Daem")))

        _C_Maly = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zMaly")))
        _C_Khazaneh = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zKhazaneh")))
        _C_Anbar = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zAnbar")))
        _C_Khadamat = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zKhadamat")))
        _C_Hoghogh = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zHoghogh")))
        _C_User_Admin = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zUser_Admin")))

        _C_User_ModirMaly = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zUser_ModirMaly")))
        _C_User_Hesabdar = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zUser_Hesabdar")))
        _C_User_Karbar = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("zUser_Karbar")))

        _C_NotTaraz = Drawing.ColorTranslator.FromWin32(CInt(tb.Rows(0).Item("NotTaraz")))


        tb = Nothing

        ' With xS = 16 and the SELECT in SMA_S_F_Asnad, these five styles test column 16, the
        ' hidden BGM value, against each Zen_Noe_Sanad_BGN value.
        MSH.Row_Style(xS, Janus.Windows.GridEX.ConditionOperator.Equal, Zen_Noe_Sanad_BGN.zn_Hs_Ebtal, 0, , _C_Ebtal)
        MSH.Row_Style(xS, Janus.Windows.GridEX.ConditionOperator.Equal, Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi, 0, , _C_Shakhsi)
        MSH.Row_Style(xS, Janus.Windows.GridEX.ConditionOperator.Equal, Zen_Noe_Sanad_BGN.zn_Hs_Movaghat, 0, , _C_Moghat)
        MSH.Row_Style(xS, Janus.Windows.GridEX.ConditionOperator.Equal, Zen_Noe_Sanad_BGN.zn_Hs_Ghatie, 0, , _C_Ghatie)
        MSH.Row_Style(xS, Janus.Windows.GridEX.ConditionOperator.Equal, Zen_Noe_Sanad_BGN.zn_Hs_Daem, 0, , _C_Daem)

        ' The column indexes are offsets from xS. With xS = 16 this line styles column 17 and
        ' passes 12 as the extra argument.
        MSH.Row_Style(xS + 1, Janus.Windows.GridEX.ConditionOperator.Equal, _
                      Zen_Noe_Sanad.zMaly, 0, xS - 4, _C_Maly)
        ' In the current SELECT, column 17 is the hidden Source code and column 12 is the
        ' HS_Noe_Send name column.
        MSH.Row_Style(xS + 1, Janus.Windows.GridEX.ConditionOperator.Equal, _
                      Zen_Noe_Sanad.zKhazaneh, 0, xS - 4, _C_Khazaneh)
        MSH.Row_Style(xS + 1, Janus.Windows.GridEX.ConditionOperator.Equal, _
                      Zen_Noe_Sanad.zAnbar, 0, xS - 4, _C_Anbar)
        MSH.Row_Style(xS + 1, Janus.Windows.GridEX.ConditionOperator.Equal, _
                      Zen_Noe_Sanad.zKhadamat, 0, xS - 4, _C_Khadamat)
        MSH.Row_Style(xS + 1, Janus.Windows.GridEX.ConditionOperator.Equal, _
                      Zen_Noe_Sanad.zARialy, 0, xS - 4, _C_Anbar)

        ' xS + 2 is the hidden Level_U column (18 with xS = 16), and xS - 3 is 13, the
        ' HS_Noe_Level name column; each user level gets its own colour.
        MSH.Row_Style(xS + 2, _
                      Janus.Windows.GridEX.ConditionOperator.Equal, _
                      RALVELIN.Public.User.ZS_User_Levle.zAdmin, 0, xS - 3, _C_User_Admin)

        MSH.Row_Style(xS + 2, _
                      Janus.Windows.GridEX.ConditionOperator.Equal, _
                      RALVELIN.Public.User.ZS_User_Levle.User_Hesabdar, 0, xS - 3, _C_User_Hesabdar)

        MSH.Row_Style(xS + 2, _
                      Janus.Windows.GridEX.ConditionOperator.Equal, _
                      RALVELIN.Public.User.ZS_User_Levle.User_Karbar, 0, xS - 3, _C_User_Karbar)

        MSH.Row_Style(xS + 2, _
                      Janus.Windows.GridEX.ConditionOperator.Equal, _
                      RALVELIN.Public.User.ZS_User_Levle.User_Modir_Mali, 0, xS - 3, _C_User_ModirMaly)

    End Sub

    ''' <summary>
    ''' Opens the current grid row for editing after the row-count, edit-permission and Sanad_View
    ''' checks; any failing check leaves the grid unchanged.
    ''' </summary>
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim Fm As New System.Windows.Forms.Form

        If MSH.RowCount <= 0 Then Exit Sub

        If is_User Then If Not RALVELIN_User.Mdl_User_Edit() Then Exit Sub

        If Not RALVELIN_User.z_User.Sanad_View Then
            E_Error.MDL_MsgBox("شما اجازه مشاهده اسناد را ندارید")
            Exit Sub
        End If

        ' Cell 0 is Code_S, and the last cell is ID_SS, which the SELECT places last (index 19);
        ' when Mdl_Edit_Sanad returns True, SMA reloads the grid so the changes show.
        If Mdls_Sanad.Mdl_Edit_Sanad(Me, Val(MSH.CurrentValue(0)), Val(MSH.CurrentValue(MSH.Columns.Count - 1))) Then SMA()

    End Sub

    ''' <summary>
    ''' Reloads the grid and restores a row. A previous row inside the range is kept, and a row at
    ''' or past the last index moves to the last row. With no prior row (index 0 or less), it goes
    ''' to the Code_Edit match, or to the last row when Code_Edit is 0.
    ''' </summary>
    Public Sub SMA()
        Dim xRow As Long = MSH.Grid.Row
        Call SMA_S_F_Asnad()
        If MSH.RowCount <= 0 Then Exit Sub

        ' For example, with 10 rows a saved row 4 stays 4, a saved 12 becomes 9, and a saved 0
        ' with Code_Edit 0 becomes 9; Is <= 0 is tested first, so row 0 never reaches the later
        ' cases.
        Select Case xRow
            Case Is <= 0
                If Val(Code_Edit) = 0 Then
                    MSH.Grid.Row = MSH.RowCount - 1
                Else
                    ' Only the first row whose Code_S equals Code_Edit is chosen; when none
                    ' matches, the grid keeps whatever row the reload left.
                    For I = 0 To MSH.RowCount - 1
                        If Val(MSH.Rows(I).Cells(0).Value) = Val(Code_Edit) Then
                            MSH.Grid.Row = I
                            Exit For
                        End If
                    Next
                End If
            Case Is >= MSH.RowCount - 1
                MSH.Grid.Row = MSH.RowCount - 1
            Case Else
                MSH.Grid.Row = xRow
        End Select


        ' Focus and Select put keyboard input on the grid, so Enter can open the selected row at
        ' once.
        MSH.Focus()
        MSH.Grid.Select()


    End Sub

    ''' <summary>
    ''' Builds one AND clause from txtCode for the field chosen in ComboBox1; blank or
    ''' whitespace-only text returns Nothing, which adds nothing to the query. Case numbers must
    ''' stay in step with the order of items added in SMA_S_F_Asnad.
    ''' </summary>
    Private Function Filter_SQL() As String
        Dim Sql As String = Nothing
        If txtCode.Text.Trim = "" Then Exit Function
        ' Doubling single quotes keeps the text inside its SQL string literal.
        Dim xText As String = txtCode.Text.Replace("'", "''")
        Select Case ComboBox1.SelectedIndex
            ' Numeric fields use Val, which reads the leading number and ignores the rest, so
            ' "12ab" gives 12 and "ab" gives 0.
            Case 0 : Sql = " AND SS.Code_S = " & Val(txtCode.Text)
            Case 1 : Sql = " AND S.Date_S like '%" & xText & "%'"
            Case 2 : Sql = " AND SS.Code_H = '" & xText & "'"
            Case 3 : Sql = " AND SS.Code_SF = " & Val(txtCode.Text)
            Case 4 : Sql = " AND dbo.H_Name_Hesab(SS.Code_H,' / ') like '%" & xText & "%'"
            Case 5 : Sql = " AND dbo.H_Name_Sarfasl(SS.Code_SF) like '%" & xText & "%'"
            Case 6 : Sql = " AND SS.Sharh like '%" & xText & "%'"
            ' Compares the sum of Bed and Bes, so a line with Bed 500 and Bes 0 matches the text
            ' 500.
            Case 7 : Sql = " AND SS.Bed + SS.Bes = " & Val(txtCode.Text)
            Case 8 : Sql = " AND SS.BED = " & Val(txtCode.Text)
            Case 9 : Sql = " AND SS.BES = " & Val(txtCode.Text)
            Case 10 : Sql = " AND Code_Pr = " & Val(txtCode.Text)
            Case 11 : Sql = " AND Code_Hz = " & Val(txtCode.Text)
            Case 12 : Sql = " AND Code_ZHS = " & Val(txtCode.Text)
            Case 13 : Sql = " AND Date_ZHS = '" & xText & "'"
            Case 14 : Sql = " AND SN_ZHS = '" & xText & "'"
            Case 15 : Sql = " AND dbo.HS_Noe_Sanad(S.BGM) like '% " & xText & "%'"
            Case 16 : Sql = " AND dbo.HS_Noe_Send(S.Source) like '% " & xText & "%'"
            Case 17 : Sql = " AND dbo.HS_Noe_Level(S.Level_U) like '% " & xText & "%'"
        End Select

        Return Sql
    End Function

    ''' <summary>
    ''' Builds the full query, limited by the number in ComboBox2, fills MSH through Initialize,
    ''' then adjusts columns and colours; Mdl_Wait and Mdl_Wait_Remove bracket the whole load.
    ''' </summary>
    Public Sub SMA_S_F_Asnad()
        RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        ' Column order matters: columns 7 and 8 are Bed and Bes, columns 16 to 18 feed
        ' Mdl_x_Color, and ID_SS must stay last for CmdEdit_Click.
        Dim Sql As String = "SELECT TOP " + ComboBox2.Text + " SS.Code_S AS [شماره سند],S.Date_S as [تاریخ سند],SS.Code_H as [کد حساب],SS.Code_SF as [کد سرفصل],dbo.H_Name_Hesab(SS.Code_H,' / ') as [نام حساب],dbo.H_Name_Sarfasl(SS.Code_SF) as [نام سرفصل], SS.Sharh AS [شرح سند], SS.Bed AS [بدهكار] ,SS.Bes AS [بستانكار],Code_Pr AS [پروژه],Code_Hz AS [مركز هزينه], dbo.HS_Noe_Sanad(S.BGM) AS [نوع سند],dbo.HS_Noe_Send(S.Source) AS [منبع],dbo.HS_Noe_Level(S.Level_U) AS [سطح كاربري],Code_ZHS as [شماره برگه],Date_ZHS as [تاریخ برگه], S.BGM, S.Source, S.Level_U, ID_SS FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S Where S.Code_S > 0 "

        ' The list is filled only on the first load, so later reloads keep the user's field
        ' choice.
        If ComboBox1.Items.Count = 0 Then
            ComboBox1.Items.Add("شماره سند")
            ComboBox1.Items.Add("تاریخ سند")
            ComboBox1.Items.Add("کد حساب")
            ComboBox1.Items.Add("کد سرفصل")
            ComboBox1.Items.Add("نام حساب")
            ComboBox1.Items.Add("نام سرفصل")
            ComboBox1.Items.Add("شرح سند")
            ComboBox1.Items.Add("مبلغ")
            ComboBox1.Items.Add("بدهكار")
            ComboBox1.Items.Add("بستانكار")
            ComboBox1.Items.Add("پروژه")
            ComboBox1.Items.Add("مركز هزينه")
            ComboBox1.Items.Add("شماره برگه")
            ComboBox1.Items.Add("تاریخ برگه")
            ComboBox1.Items.Add("سریال برگه")
            ComboBox1.Items.Add("نوع سند")
            ComboBox1.Items.Add("منبع")
            ComboBox1.Items.Add("سطح كاربري")
            ComboBox1.SelectedIndex = 0
        End If
        MainName = "SMA_S_F_Asnad"
        Me.Text = "جستجو در اسناد حسابداري"
        ' "7" and "8" match the positions of Bed and Bes in the SELECT.
        MSH.Initialize(Sql + Filter_SQL() _
                       , True, "7", "8", MainName _
                      )

        MSH.Grid.AutoSizeColumns()

        ' These raw code columns stay in the data for row colouring and editing but are hidden
        ' from view.
        MSH.Columns("BGM").Visible = False
        MSH.Columns("Source").Visible = False
        MSH.Columns("Level_U").Visible = False
        MSH.Columns("ID_SS").Visible = False

        ' These filter-row cells get dropdown editors instead of free text.
        MSH.Grid.FilterRow.Cells("پروژه").Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDown
        MSH.Grid.FilterRow.Cells("مركز هزينه").Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDown
        MSH.Grid.FilterRow.Cells("نوع سند").Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDown
        MSH.Grid.FilterRow.Cells("منبع").Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDown
        MSH.Grid.FilterRow.Cells("سطح كاربري").Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDown

        ' With 16 the styles use columns 16, 17 and 18, and the extra argument gets 12 and 13.
        ' Moving columns in the query shifts all of these.
        Call Mdl_x_Color(16)
        RALVELIN_Public.Mdl_Wait_Remove(Me)
    End Sub

    ''' <summary>
    ''' Handles only TMI_Edit; the name test sends that item down the same path as the edit button.
    ''' </summary>
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Edit.Click
        Dim xN = sender.name

        If xN = TMI_Edit.Name Then Call CmdEdit_Click(CmdEdit, Nothing)

    End Sub

    ''' <summary>
    ''' Changing the row limit reruns the query at once.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call SMA()
    End Sub

    Public Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Call SMA()
    End Sub

    Private Sub txtCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCode.KeyPress
        ' Char 13 is Enter; other keys just type into the box.
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Call cmdFind_Click(cmdFind, Nothing)
    End Sub

    ''' <summary>
    ''' Prints with a query like the grid's, but with no TOP limit and without the Code_ZHS and
    ''' Date_ZHS columns, so the report covers every line matching the txtCode filter; filters typed
    ''' into the grid's filter row are not applied.
    ''' </summary>
    Public Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter

        Dim SQL As String = "SELECT SS.Code_S AS [شماره سند],S.Date_S as [تاریخ سند],SS.Code_H as [کد حساب],SS.Code_SF as [کد سرفصل],dbo.H_Name_Hesab(SS.Code_H,' / ') as [نام حساب],dbo.H_Name_Sarfasl(SS.Code_SF) as [نام سرفصل], SS.Sharh AS [شرح سند], SS.Bed AS [بدهكار] ,SS.Bes AS [بستانكار],Code_Pr AS [پروژه],Code_Hz AS [مركز هزينه], dbo.HS_Noe_Sanad(S.BGM) AS [نوع سند],dbo.HS_Noe_Send(S.Source) AS [منبع],dbo.HS_Noe_Level(S.Level_U) AS [سطح كاربري], S.BGM, S.Source, S.Level_U, ID_SS FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S Where S.Code_S > 0 "


        Dim Print_Date As String = Mdl_Date_sale(Nothing, MSH.CurrentValue(1))
        If Not E_Data.Open_Data(Me, ds, SQL + Filter_SQL(), Nothing, "جستجو در اسناد") Then Exit Sub


        ' The dataset goes to Mdl_Reprot_Load with the report name HS_Find.
        Call Mdl_Reprot_Load(Me, ds, "HS_Find", "جستجو در اسناد")
    End Sub
End Class
