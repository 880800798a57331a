Public Class frm_A_Tolid_Formula
    Public TableName As String
    Public TableCode As Long
    Public MainIsSelect As Boolean

    Private EditMode As Boolean = False
    Private Find_Num As String

    Dim StrFind As String

    ''' <summary>
    ''' Holds the name of a session temporary table (the "#" prefix) that stages this formula's
    ''' detail rows while they are edited; SMA creates it on its first call, and the row dialog
    ''' receives the same name as its TableName.
    ''' </summary>
    Private Name_TMP_Data As String
    ''' <summary>
    ''' Result handed back to the caller when the form closes: Frm_Load sets it to No, and a
    ''' successful S_Data sets it to Yes.
    ''' </summary>
    Private Back_SMA As DialogResult

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Copying Back_SMA here means the caller still sees Yes if any save succeeded earlier in
        ' the session, whatever button closed the form.
        Me.DialogResult = Back_SMA
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        ' Passes the temporary table name to the Del_Filde command before the dialog result is
        ' set.
        E_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
        Me.DialogResult = Back_SMA
    End Sub
    Public isSelect As Boolean
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If ESH_User.z_User.Sanad_Edit = False Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If

        Shobe_Load(Z_SH_Shobe)

    End Sub

    Private Sub Frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Back_SMA = DialogResult.No
        ESH_User.Mdl_Lelvel_Local(cmbUser, False)
        CmdSave.Visible = A_Is_Editble And ESH_User.z_User.Sanad_Edit
        CmdNew.Visible = A_Is_Editble
        CmdSNew.Visible = A_Is_Editble
        CmdSEdit.Visible = A_Is_Editble
        ' An existing formula stages its details into the temporary table, fills the header
        ' fields, then flips the controls once through MDL_Ob_ENTM. A new formula stages an empty
        ' copy and lets CmdNew_Click do the flip and assign a code.
        If TableCode > 0 Then
            SMA()
            L_Data()
            MDL_Ob_ENTM()
        Else
            SMA()
            CmdNew_Click(CmdNew, Nothing)
        End If
    End Sub
    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtSharh.KeyPress, cmbUser.KeyPress
        ' Enter moves focus from the code field to the description, then from the description to
        ' adding a row if the grid has rows, or to Save if it has none.
        If e.KeyChar = ChrW(13) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtSharh.Focus()
                Case txtSharh.Name
                    If DGW.RowCount > 0 Then
                        CmdSNew.Focus()
                    Else
                        CmdSave.Focus()
                    End If
            End Select
        End If
    End Sub
    Private Sub DGW_DoubleClick(sender As Object, e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyDown(sender As Object, e As KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled stops the grid's own Enter behaviour, so Enter opens the
            ' row dialog instead.
            e.Handled = True
            If DGW.RowCount > 0 Then
                CmdSEdit_Click(CmdSEdit, Nothing)
            Else
                CmdSNew_Click(CmdSNew, Nothing)
            End If
        End If
    End Sub
    Sub CmdNew_Click(sender As System.Object, e As System.EventArgs) Handles CmdNew.Click
        If ESH_User.Mdl_User_New() = False Then Exit Sub
        ' While a formula is being edited, CmdNew is disabled by MDL_Ob_ENTM, so the New command
        ' adds a detail row instead of starting a new formula.
        If CmdNew.Enabled = False Then
            CmdSNew_Click(CmdSNew, e)
            Exit Sub
        End If
        MDL_Ob_ENTM()
        Empty()
        If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)
        txtCode.Text = E_Data.Max_Data(Me, "A_Tolid_Formula", "Code_TF", 1)
        ' Emptying the temporary table makes the new formula start with no detail rows, while the
        ' table itself stays in place for the rest of the session.
        If E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) = False Then Exit Sub
        If DGW.RowCount > 0 Then SMA()
        Focus_(txtSharh)
    End Sub
    Private Sub Empty()
        TableCode = 0
        TableName = Nothing
        txtCode.Clear()
        txtSharh.Clear()
        ' Index 0 selects the user's own level, because Level_U is stored as the user's level plus
        ' this index.
        cmbUser.SelectedIndex = 0
    End Sub
    Sub CmdSDelete_Click(sender As System.Object, e As System.EventArgs) Handles CmdSDelete.Click
        If DGW.RowCount = 0 Then Exit Sub
        If ESH_User.Mdl_User_Delete() = False Then Exit Sub
        ' The last cell of the row is the hidden ID_FTF column, which identifies the row in the
        ' temporary table; cell 3 is Name_K, shown in the confirmation text.
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_FTF", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value,
                                  "", " آيا مايل به حذف " & vbNewLine & "'" & DGW.CurrentRow.Cells(3).Value & "'" & vbNewLine & " هستيد؟", True, False) = True Then
            SMA()
        End If
    End Sub
    Sub CmdSEdit_Click(sender As System.Object, e As System.EventArgs) Handles CmdSEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        If ESH_User.Mdl_User_Edit() = False Then Exit Sub
        Dim Frm_Sabt As New frm_A_Tolid_Formula_Sabt
        Frm_Sabt.Meform = Me
        ' A nonzero TableCode tells the row dialog to edit that ID_FTF row of the temporary table;
        ' CmdSNew_Click passes 0 to add a new row.
        Frm_Sabt.TableCode = DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value
        Frm_Sabt.TableName = Name_TMP_Data
        Frm_Sabt.ShowDialog(Me)
        Exit Sub
    End Sub
    Sub CmdSNew_Click(sender As System.Object, e As System.EventArgs) Handles CmdSNew.Click
        If ESH_User.Mdl_User_New() = False Then Exit Sub
        CmdSNew.Focus()
        Dim Frm_Sabt As New frm_A_Tolid_Formula_Sabt
        Frm_Sabt.TableCode = 0
        Frm_Sabt.TableName = Name_TMP_Data
        Frm_Sabt.Meform = Me
        Frm_Sabt.ShowDialog(Me)
        Exit Sub
    End Sub

    Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' Also blocks calls made from code or shortcuts while the button is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If txtSharh.Check_Validate(Nothing) = False Then Exit Sub
        If Z_SH_Shobe.Check_Validate = False Then Exit Sub

        If S_Data() = True Then
            ' After a save, Empty sets TableCode back to 0, so the next save inserts instead of
            ' updating.
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Ed, txtCode.Text, Me.Text & " " & txtSharh.Text)
            Back_SMA = DialogResult.Yes
            MDL_Ob_ENTM()
            Empty()
            CmdNew.Focus()
        End If
    End Sub

    Sub MDL_Ob_ENTM()
        ' Each line inverts the control's current Enabled state, so the form switches between
        ' browse mode and edit mode only if calls are paired. Two calls in a row restore the
        ' original state.
        CmdSave.Enabled = IIf(CmdSave.Enabled = True, False, True)
        CmdSNew.Enabled = IIf(CmdSNew.Enabled = True, False, True)
        CmdSEdit.Enabled = IIf(CmdSEdit.Enabled = True, False, True)
        CmdSDelete.Enabled = IIf(CmdSDelete.Enabled = True, False, True)
        txtCode.Enabled = IIf(txtCode.Enabled = True, False, True)
        txtSharh.Enabled = IIf(txtSharh.Enabled = True, False, True)
        cmbUser.Enabled = IIf(cmbUser.Enabled = True, False, True)
        DGW.Enabled = IIf(DGW.Enabled = True, False, True)
        CmdNew.Enabled = IIf(CmdNew.Enabled = True, False, True)
    End Sub

    Sub SMA()
        Dim sql As String = ""
        Dim CRR As Long = 0
        ' Because the table is created only once per form instance, later calls only refresh the
        ' grid. The rows are copied in ID_FTF order so that the new identity values keep the saved
        ' order.
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = "#" & Mdl_TMP_Name(MyBase.Name, True)

            Dim strsql As String = "CREATE TABLE  " & Name_TMP_Data & " (ID_FTF int IDENTITY(1,1) NOT NULL,Code_AN Int Not Null,Code_K int NOT NULL,Num_F Real NOT NULL,Price_M Money Null) ON [PRIMARY]"
            If E_Data.Sql_Command(Me, strsql, True, "", Nothing) = False Then
                Exit Sub
            End If
            If E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_AN,Code_K,Num_F,Price_M) " & _
                              "Select Code_AN,Code_K,Num_F,Price_M From A_Tolid_Formula_DTL Where Code_TF =" & Val(TableCode) & " Order By ID_FTF", True, "", Nothing) = False Then
                Exit Sub
            End If
        End If
        ' Remembers the selected row so it can be reselected after the grid reloads. Row 0 is not
        ' reselected explicitly, because CRR > 0 is required.
        If DGW.RowCount > 0 Then CRR = DGW.CurrentRow.Index
        ' The column order fixes the indexes used elsewhere: 1 is Code_AN, 2 is Code_K, 3 is
        ' Name_K and 6 is ID_FTF. The inner joins leave out staged rows whose item or unit has no
        ' match, and Price_M is not shown.
        sql = "Select ROW_NUMBER() OVER(ORDER BY ID_FTF) as 'radif' ,Code_AN,FK.Code_K,Name_K,FK.Num_F,A_Vahed.Name_VH, FK.ID_FTF" & _
              " from " & Name_TMP_Data & " FK Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K Inner Join A_Vahed On A_T_Kala.Code_VH = A_Vahed.Code_VH Order By ID_FTF"

        If E_Data.SMA(Me, DGW, sql, -1, -1) = False Then Exit Sub
        With DGW
            ' Widths are fractions of the grid width; for a 1000-pixel grid the visible columns
            ' get 50, 60, 100, 200, 100 and 100 pixels.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.06
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.2
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Visible = False
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "انبار"
            .Columns(2).HeaderText = "كد كالا"
            .Columns(3).HeaderText = "نام كالا"
            .Columns(4).HeaderText = "تعداد"
            .Columns(5).HeaderText = "واحد"
            .Columns(6).HeaderText = "ID_FTF"
        End With
        DGW.Focus()
        If DGW.RowCount > CRR And CRR > 0 Then DGW.CurrentCell = DGW.Rows(CRR).Cells(0) : DGW.Rows(CRR).Selected = True
    End Sub
    Sub L_Data()
        On Error GoTo L0
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select * from A_Tolid_Formula Where Code_TF =" & TableCode, Nothing, "DB") = False Then Exit Sub
        With DS.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            txtCode.Text = .Rows(0).Item("Code_TF").ToString
            txtSharh.Text = .Rows(0).Item("Name_TF").ToString
            Z_SH_Shobe.z_ID = ESH_Public.Null_Load(.Rows(0).Item("Code_Shobe"))
            ' The level combo is offset from the user's own level. With a user level of 2 and
            ' Level_U of 4, the index is 2, and saving writes back 2+2=4. A record below the
            ' user's level gets index -1, and the update then keeps its stored Level_U.
            If .Rows(0).Item("Level_U") < ESH_User.z_User.Level_User Then
                cmbUser.SelectedIndex = -1
            Else
                cmbUser.SelectedIndex = .Rows(0).Item("Level_U") - ESH_User.z_User.Level_User
            End If
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Function S_Data() As Boolean
        Dim A1 As String = ""
        Dim B1 As String = ""
        Dim C1 As String = ""
        Dim D1 As String = ""

        Dim E1 As String = ""

        ' TableCode 0 means no saved formula exists yet, so the header is inserted. Otherwise it
        ' is updated by the old code, and Code_TF may change to the typed value.
        If TableCode = 0 Then
            A1 = "INSERT INTO A_Tolid_Formula (Code_TF,Name_TF,Code_User,BGN,Level_U,ID_Sys,Code_Shobe) "
            A1 = A1 & " VALUES( "
            A1 = A1 & "  " & Val(txtCode.Text) & " "
            A1 = A1 & ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            A1 = A1 & ", " & ESH_User.z_User.Code_User & " "
            A1 = A1 & ", " & 1 & " "
            A1 = A1 & ", " & ESH_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            A1 = A1 & ", " & ID_SYS & " "
            A1 = A1 & "," & Z_SH_Shobe.Null_String
            A1 = A1 & ")"
        Else
            A1 = "Update A_Tolid_Formula Set "
            A1 = A1 & " Code_TF  = " & Val(txtCode.Text) & " "
            A1 = A1 & ", Name_TF   ='" & Replace(txtSharh.Text, "'", "''") & "' "
            A1 = A1 & ", Code_User= " & ESH_User.z_User.Code_User & " "
            A1 = A1 & ", BGN= " & 1 & " "
            A1 = A1 & ", Level_U= " & IIf(cmbUser.SelectedIndex < 0, "Level_U", ESH_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            A1 = A1 & ", ID_SYS= " & ID_SYS & " "
            A1 = A1 & ", Code_Shobe = " & Z_SH_Shobe.Null_String
            A1 = A1 & " Where Code_TF = " & TableCode
        End If
        ' Details are replaced rather than merged: the rows stored under the old code are deleted,
        ' then every staged row is inserted under the code typed in txtCode. For a new formula the
        ' delete targets Code_TF 0.
        B1 = "Delete From A_Tolid_Formula_DTL Where Code_TF=" & Val(TableCode)
        C1 = "INSERT INTO A_Tolid_Formula_DTL (Code_TF, Code_AN,Code_K,Num_F,Price_M) " & _
                          "Select " & Val(txtCode.Text) & ", Code_AN,Code_K,Num_F,Price_M From " & Name_TMP_Data
        ' The header and detail statements go to the server as one batch. The temporary table is
        ' emptied only after the batch succeeds, and S_Data stays False on any failure.
        If E_Data.Sql_Command(Me, A1 & vbNewLine & B1 & vbNewLine & C1 & vbNewLine & D1 & vbNewLine & E1, True, "", Nothing) = False Then
            Exit Function
        Else
            If E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) = False Then Exit Function
            Back_SMA = DialogResult.Yes
            S_Data = True
        End If
    End Function

    Private Sub TMI_New_Click(sender As System.Object, e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click, TMI_RPT_Kartex.Click
        Select Case sender.name
            Case TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                CmdSDelete_Click(CmdSDelete, e)
            Case TMI_RPT_Kartex.Name
                ' Opens the item's Kardex report from the current row, using the item code in
                ' column 2 and the Code_AN value in column 1.
                If DGW.RowCount > 0 Then Mdl_A_G_Kardex(Me, Zen_Noe_Prv.zn_A_Kardex, Val(DGW.CurrentRow.Cells(2).Value), Val(DGW.CurrentRow.Cells(1).Value), "", "", 0, 0)
        End Select
    End Sub

End Class
