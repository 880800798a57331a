' Lists item rows from A_T_Kala in the MSH grid, filtered by a group tree built from A_T_Groh, by
' a name search and by the invoice type, and can also serve as a picker that hands back the chosen
' item. Load seeds a root group when the table is empty, builds the tree through G_SMA and
' SubList, then calls Filter_L_Data, which rebuilds the SQL and reinitialises the grid after every
' node change, search or checkbox toggle. Each group node's Tag holds its NG path string such as
' "0-3-7", which links tree nodes, new group rows and the prefix filter. When a nonzero Code_F_B
' is passed, the grid shows that invoice's lines with the quantity still returnable. Picking a row
' sets Code_Select and A_Code_FF and returns DialogResult Yes.
Imports System.Data.SqlClient
Imports ESH.Data
Imports Temp_Cls_Com_Public
Imports ESH.Tools
Public Class Frm_A_Kala
    ''' <summary>
    ''' A nonzero TableCode turns the form into a picker by showing CmdSelect.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Passed through Val and used as the warehouse code (Code_AN) in every query that filters by
    ''' warehouse.
    ''' </summary>
    Public TableName As String
    '-----------------------------------------------------------------------
    Private cCode_F As Long
    Private cDate_F As String
    Private cNoeFaktor As Integer
    Private cCode_F_B As Long
    Private cCode_Anbar As Long
    ''' <summary>
    ''' Decides which warehouse-history restriction Filter_L_Data adds.
    ''' </summary>
    Private NoeFaktor As Mdls_Anbar.Zen_Noe_Faktor
    '******************************************************************************************************************
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Mdl_FrmClosing(Me, Nothing)


    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A nonzero Code_F_B switches the grid into return mode, and Date_F is the date passed to
    ''' dbo.A_Mojody when stock is shown.
    ''' </summary>
    Public Sub New(ByVal NoeFaktor As Integer, ByVal Code_Anbar As Long, ByVal Code_F As Long, ByVal Date_F As String, ByVal Code_F_B As Long)

        MyBase.New()

        Me.NoeFaktor = NoeFaktor
        Me.cCode_F = Code_F
        Me.cDate_F = Date_F
        Me.cCode_F_B = NoeFaktor
        Me.cCode_Anbar = Code_Anbar
        Me.cCode_F_B = Code_F_B
        'این فراخوانی برای سازنده فرم مورد نیاز است.
        Me.InitializeComponent()


        ' The grid needs its connection before Load runs Filter_L_Data, which initialises it with
        ' SQL.
        MSH.xCon = E_Data.Con

    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset so that closing without a pick leaves A_Code_FF at 0.
        A_Code_FF = 0

        CmdSelect.Visible = IIf(Me.TableCode = 0, False, True)

        ' G_SMA reads DB_View(0) and needs a root row whose code equals its parent and is 0, so an
        ' empty table gets one with NG '0-0'.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From A_T_Groh")) = 0 Then
            E_Data.Sql_Command(Me, "Insert into A_T_Groh Values(0,'گروهها',0,'0-0')", True, "", Nothing)
        End If
        ' The tree must exist before Filter_L_Data reads the selected node's Tag.
        Call G_SMA()
        TRV.ExpandAll()
        Call Filter_L_Data()
        MSH.Focus()

    End Sub

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click

        ' Guard needed because Enter and double-click call this handler directly, even when the
        ' button is hidden.
        If CmdSelect.Visible = False Or CmdSelect.Enabled = False Then Exit Sub
        If MSH.RowCount <= 0 Then Exit Sub

        ' ID_FF is 0 outside return mode, so A_Code_FF carries an invoice line id only when a
        ' return invoice is being built.
        If Val(MSH.CurrentValue(0)) > 0 Then
            Code_Select = Val(MSH.CurrentValue(0))
            A_Code_FF = Val(MSH.CurrentValue("ID_FF"))
            Me.Close()
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
    ''' <summary>
    ''' Ctrl+Enter always tries to pick; plain Enter picks in picker mode and otherwise edits,
    ''' skipping group header rows.
    ''' </summary>
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If e.Control Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else
                If CmdSelect.Visible() = True Then
                    CmdSelect_Click(CmdSelect, Nothing)
                Else

                    If MSH.Grid.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.GroupHeader Then
                        CmdEdit_Click(CmdEdit, Nothing)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        If CmdSelect.Visible() = True Then
            CmdSelect_Click(CmdSelect, Nothing)
        Else
            CmdEdit_Click(CmdEdit, Nothing)
        End If
    End Sub

    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim LnG As Long = 0

        ' Both the general "new" right and the right on the item form are required.
        If ESH_User.Mdl_User_New = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(Ze_Noe_Main.zn_A_T_Kala.ToString, True) = False Then Exit Sub
        ' With no selected node the error is skipped and LnG stays 0.
        On Error Resume Next
        If TRV.SelectedNode.IsSelected = True Then
            ' The group code is the last path segment, e.g. tag "0-3-7" gives 7.
            Dim Cod_Gr() As String = Split(TRV.SelectedNode.Tag.ToString.Trim, "-")
            LnG = CLng(Cod_Gr(Cod_Gr.Length - 1))
        End If
        ' The list is reloaded only when the item form reports Yes.
        If Mdls_Sarresid.MDL_Form_Load(Me, New Frm_A_T_Kala(LnG), Nothing, TableName, False, True) = Windows.Forms.DialogResult.Yes Then
            Call Filter_L_Data()
        End If
    End Sub

    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click

        If ESH_User.Mdl_User_Edit = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(Ze_Noe_Main.zn_A_T_Kala.ToString, True) = False Then Exit Sub

        ' The current row's item code is passed as the record to edit.
        If Mdls_Sarresid.MDL_Form_Load(Me, New Frm_A_T_Kala(0), Val(MSH.CurrentValue(0)), TableName, False, True) = Windows.Forms.DialogResult.Yes Then
            Call Filter_L_Data()
        End If
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click


        If ESH_User.Mdl_User_Delete = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(Ze_Noe_Main.zn_A_T_Kala.ToString, True) = False Then Exit Sub

        ' Deletes the A_T_Kala row by Code_K after confirmation and reloads only on success.
        If E_Data.MsgBox_Delete(Me, "A_T_Kala", "Code_K", Val(MSH.CurrentValue(0)), "", "", True, False) = True Then
            Call Filter_L_Data()
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TRV.AfterSelect
        Call Filter_L_Data()
    End Sub

    Private Sub TMI_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_New.Click

        Dim wTxt As String = InputBox("لطفا عنوان گروه جديد را وارد كنيد")

        ' Cancel or blank input adds nothing.
        If wTxt.Trim = Nothing Then Exit Sub

        ' The new group's parent code is the last segment of the selected node's path.
        Dim wCode_Gr As Long = Val(Split(TRV.SelectedNode.Tag, "-")(Split(TRV.SelectedNode.Tag, "-").Length - 1))


        ' A result of 0 from Max_Data aborts the insert.
        Dim max As Long = E_Data.Max_Data(Me, "A_T_Groh", "Code_A_Groh", 1)
        If max = 0 Then Exit Sub
        Dim Sql As String
        ' The NG path is the parent path plus "-" plus the new code, e.g. parent "0-3" and code 9
        ' give "0-3-9"; quotes in the text are doubled.
        Sql = " Insert into A_T_Groh Values(" & max & " ,'" & Replace(wTxt, "'", "''") & "'," & wCode_Gr & ",'" & Replace(TRV.SelectedNode.Tag.ToString, "'", "''") & "-" & max & "')"


        If E_Data.Sql_Command(Me, Sql, True, "", Nothing) = False Then Exit Sub

        ' The node is added in place without reloading, and its Tag matches the stored NG so
        ' filtering works at once.
        Dim Node As New TreeNode(wTxt)
        Node.Tag = TRV.SelectedNode.Tag & "-" & max
        TRV.SelectedNode.Nodes.Add(Node)

    End Sub

    Private Sub TMI_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Edit.Click
        ' The root node cannot be renamed.
        If TRV.SelectedNode.Tag = "0" Then Exit Sub
        Dim wTxt As String = InputBox("لطفا عنوان گروه را وارد كنيد", , TRV.SelectedNode.Text)

        If wTxt.Trim = Nothing Then Exit Sub

        ' Rows are matched by NG path, and the node text changes only if the update succeeds.
        If E_Data.Sql_Command(Me, "Update A_T_Groh Set Name_A_Groh ='" & Replace(wTxt, "'", "''") & "' Where NG ='" & Replace(TRV.SelectedNode.Tag.ToString, "'", "''") & "'", True, "", Nothing) = True Then
            TRV.SelectedNode.Text = wTxt
        End If

    End Sub

    Private Sub TMI_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Delete.Click

        ' The root node cannot be deleted.
        If TRV.SelectedNode.Tag.ToString = "0" Then Exit Sub

        ' The NG value is passed already quoted, and the node leaves the tree only after a
        ' confirmed delete.
        If E_Data.MsgBox_Delete(Me, "A_T_Groh", "NG", "'" & Replace(TRV.SelectedNode.Tag.ToString, "'", "''") & "'", "", "", True, False) = True Then
            TRV.Nodes.Remove(TRV.SelectedNode)
        End If
    End Sub
    '------------------------------------------------------------------------------------

    Private Sub G_SMA()
        ' Loads every group once; the tree is then built from one shared DataView by changing its
        ' RowFilter.
        Dim DB As New DataSet
        Dim DB_View As New DataView
        If E_Data.Open_Data(Me, DB, "Select * from A_T_Groh Order by Code_A_Groh ", Nothing, "DB") = False Then Exit Sub
        DB_View = DB.Tables("DB").DefaultView
        DB_View.RowFilter = " Code_A_Groh = Code_A_GH AND Code_A_GH = 0"
        TRV.Nodes.Clear()
        ' Column 1 of the row is the group name shown on the node.
        TRV.Nodes.Add(DB_View(0).Row(1))
        ' A root Tag of 0 makes the NG prefix filter NG like '0-%' match every group.
        TRV.Nodes(0).Tag = 0
        Call SubList("0", TRV.Nodes(0), DB_View, True)
    End Sub
    ''' <summary>
    ''' Adds the children of cCode_H under pNode depth first, leaving out the self-parented root
    ''' row.
    ''' </summary>
    Private Sub SubList(ByVal cCode_H As String, ByRef pNode As TreeNode, ByVal db_View As DataView, ByVal isFirst As Boolean)
        Dim mNode As TreeNode = Nothing
        db_View.RowFilter = " Code_A_Groh <> Code_A_GH AND Code_A_GH = " & cCode_H
        With db_View
            For i As Integer = 0 To .Count - 1
                mNode = New TreeNode(.Item(i).Row(1))
                mNode.Tag = .Item(i).Row("NG")
                pNode.Nodes.Add(mNode)
                ' Column 0 is the child's own code, which becomes the parent filter one level
                ' down.
                Call SubList(.Item(i).Row(0), mNode, db_View, False)
                ' The recursive call changed the shared view's filter, so it is restored before
                ' the loop reads the next sibling.
                db_View.RowFilter = " Code_A_Groh <> Code_A_GH AND Code_A_GH = " & cCode_H
            Next
        End With
    End Sub

#Region " Filter "

    ''' <summary>
    ''' Each fragment starts with " AND" so it can follow the fixed "Code_K &gt; 0" condition in
    ''' either query.
    ''' </summary>
    Private Sub Filter_L_Data()
        Dim SQL_Where As Object = Nothing
        Dim Code_NG As String = ""
        If TRV.VisibleCount > 0 Then
            On Error Resume Next
            ' With no selected node no group clause is added, so every group is listed.
            If TRV.SelectedNode Is Nothing Then
                Code_NG = "0"
            Else
                Code_NG = TRV.SelectedNode.Tag.ToString.Trim
                ' This keeps items whose group path starts with the selected path. For example,
                ' tag "0-3" matches NG '0-3' and '0-3-7' but not '0-31'.
                SQL_Where = SQL_Where & " AND (NG = '" & Replace(Code_NG, "'", "''") & "' OR NG like '" & Replace(Code_NG, "'", "''") & "-%') "
            End If

            ' Substring match on the name with quotes doubled; an empty box matches every name.
            SQL_Where = SQL_Where & " AND Name_K like '%" & Replace(txtFind.Text, "'", "''") & "%'"

        End If

        ' For sale and transfer invoices only items that already have history in this warehouse
        ' are listed: invoice lines, transfers into it through Code_AN2, or production rows;
        ' F_Kharid adds no restriction.
        Select Case Me.NoeFaktor
            Case Mdls_Anbar.Zen_Noe_Faktor.F_Forosh, Mdls_Anbar.Zen_Noe_Faktor.F_T_Tabdil
                SQL_Where = SQL_Where & " AND A_T_Kala.Code_K In (Select Code_K From A_Faktor_DTL Inner Join A_Faktor ON A_Faktor.Code_F = A_Faktor_DTL.Code_F Where A_Faktor_DTL.Code_AN = " & Val(Me.TableName) & " "
                SQL_Where = SQL_Where & " Union Select Code_K From A_Tabdil_DTL Inner Join A_Tabdil ON A_Tabdil.Code_TB = A_Tabdil_DTL.Code_TB Where A_Tabdil.Code_AN2 = " & Val(Me.TableName) & " "
                SQL_Where = SQL_Where & " Union Select A_Tolid.Code_K From A_Tolid Where A_Tolid.Code_AN = " & Val(Me.TableName) & " "
                SQL_Where = SQL_Where & " )  "
            Case Mdls_Anbar.Zen_Noe_Faktor.F_Kharid

        End Select

        Dim SqlTxt As String


        SqlTxt = "Select A_T_Kala.Code_K as [كد كالا],Name_K as [نام كالا],Name_VH as [واحد سنجش], Name_A_KNoe as [نوع كالا],Name_A_Groh as [گروه کالا],"

        ' A Long compared with Nothing tests against 0, so 0 selects the normal listing.
        If cCode_F_B = Nothing Then
            ' When checked, stock per item is computed by dbo.A_Mojody for this warehouse and
            ' date; otherwise the column is Null.
            If Me.CheckBox1.Checked = True Then
                SqlTxt = SqlTxt & " dbo.A_Mojody(A_T_Kala.Code_K," & Val(TableName) & "," & 0 & ",'" & Replace(cDate_F, "'", "''") & "') as [موجودي],0 as ID_FF "
            Else
                SqlTxt = SqlTxt & " Null as [موجودي],0 as ID_FF "
            End If
            SqlTxt = SqlTxt & " From A_T_Kala Inner Join A_T_Groh On A_T_Groh.Code_A_Groh = A_T_Kala.Code_A_Groh " _
                    & " inner Join A_Vahed On A_T_Kala.Code_VH = A_Vahed.Code_Vh" _
                    & " inner Join A_T_Kaka_Noe On A_T_Kala.Code_A_KNoe = A_T_Kaka_Noe.Code_A_KNoe "

            ' The Group By has no aggregates and collapses repeated item rows into one.
            SqlTxt = SqlTxt & " Where A_T_Kala.Code_K > 0 " & SQL_Where _
                        & " Group By A_T_Kala.Code_K,Name_K,Name_VH, Name_A_KNoe,Name_A_Groh Order By A_T_Kala.Code_K"
        Else
            ' In return mode the quantity column holds the returnable amount, so the stock toggle
            ' has no use.
            CheckBox1.Visible = False
            ' Returnable equals the line quantity minus the quantities of lines whose ID_FF_B
            ' points at it, e.g. 10 sold with returns of 3 and 2 leaves 5; isnull makes a line
            ' with no returns show its full quantity.
            SqlTxt = SqlTxt & " Num_F - isnull((Select Sum(Num_F) From A_Faktor_DTL As FFB Where FFB.ID_FF_B=A_Faktor_DTL.ID_FF),0) as [قابل برگشت], ID_FF "

            SqlTxt = SqlTxt & " From A_T_Kala Inner Join A_T_Groh On A_T_Groh.Code_A_Groh = A_T_Kala.Code_A_Groh" _
                    & " inner Join A_Faktor_DTL On A_T_Kala.Code_K = A_Faktor_DTL.Code_K" _
                    & " inner Join A_Vahed On A_T_Kala.Code_VH = A_Vahed.Code_Vh" _
                    & " inner Join A_T_Kaka_Noe On A_T_Kala.Code_A_KNoe = A_T_Kaka_Noe.Code_A_KNoe "
            ' Restricted to the lines of invoice cCode_F_B in this warehouse.
            SqlTxt = SqlTxt & " Where A_T_Kala.Code_K > 0 " & SQL_Where _
                        & " AND A_Faktor_DTL.Code_F = " & cCode_F_B & " AND Code_AN =" & Val(TableName) _
                        & " Order By A_T_Kala.Code_K"
        End If


        MSH.Initialize(SqlTxt, False, "", "", "", -1, Nothing, "")

        ' Six widths for the six visible columns.
        MSH.Resize_Grid("100,200,100,100,100,100", "")

        ' ID_FF is read by CmdSelect_Click but not shown.
        MSH.Columns("ID_FF").Visible = False
        ' Column 5 is the stock or returnable quantity.
        MSH.Columns(5).FormatString = "###########.####"

    End Sub

#End Region

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Filter_L_Data()
    End Sub


    Public Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Filter_L_Data()
    End Sub

    ''' <summary>
    ''' The search box's key-lost event re-runs the filter.
    ''' </summary>
    Private Sub txtFind_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.Z_Keylost
        Filter_L_Data()
    End Sub
End Class
