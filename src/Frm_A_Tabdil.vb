' Edits one A_Tabdil header record and its A_Tabdil_DTL rows, staging the rows in a per-form
' temporary table while the user works. SMA creates that table on its first call, copies in the
' saved rows for TableCode and binds a join of it to DGW. Rows are added or changed through
' Frm_A_Tabdil_Sabt, which is given the temporary table's name and this form as Meform. S_Data
' checks every staged row with Mdl_A_Mojodi, then writes the header, the row delete and the row
' copy as one command batch. MDL_Ob_ENTM flips the enabled state of the controls, so its calls
' must alternate between the browse state and the edit state.
Imports ESH.Error.ESH_Error
Imports ESH.Tools
Public Class Frm_A_Tabdil

    Public TableName As String
    ''' <summary>
    ''' A value above zero at load opens an existing record; zero (Nothing) makes S_Data insert
    ''' rather than update.
    ''' </summary>
    Public TableCode As Long
    Public MainIsSelect As Boolean
    Dim EditMode As Boolean = False
    Dim Find_Num As String
    Dim StrFind As String

    ''' <summary>
    ''' Temporary table name, empty until SMA first builds the table; it is shared with the child
    ''' form and sent to Del_Filde on exit.
    ''' </summary>
    Dim Name_TMP_Data As String
    ''' <summary>
    ''' Z_S_Anbar1 id the staged rows belong to; 0 means none has been chosen yet, and CmdSNew
    ''' refuses to add rows then.
    ''' </summary>
    Dim Code_AN As Long
    ''' <summary>
    ''' Becomes the form's DialogResult on closing: No from load, Yes after any successful save, so
    ''' the caller can tell whether something was written.
    ''' </summary>
    Dim Back_SMA As DialogResult
    Public isSelect As Boolean
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.DialogResult = Back_SMA
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Sends the Del_Filde command with the temporary table name.
        E_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Without Sanad_Edit, CmdSave is hidden here; Frm_Load applies the same flag to its
        ' visibility again.
        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید", Noe_Msgbox.Nofication_Ok, "", Noe_Button.Ok)
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Back_SMA = Windows.Forms.DialogResult.No

        ESH_User.Mdl_Lelvel_Local(cmbUser, False)

        CmdSave.Visible = A_Is_Editble And ESH_User.z_User.Sanad_Edit
        CmdNew.Visible = A_Is_Editble
        CmdSNew.Visible = A_Is_Editble
        CmdSEdit.Visible = A_Is_Editble

        ' Existing record: SMA must run first so the temporary table holds the saved rows, then
        ' L_Data fills the header. A new record goes through CmdNew_Click, which does its own
        ' toggle.
        If Me.TableCode > 0 Then
            SMA()
            L_Data()
            MDL_Ob_ENTM()

        Else
            SMA()
            CmdNew_Click(CmdNew, Nothing)
        End If
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSharh.KeyPress, txtCode.KeyPress, _
        txtSN.KeyPress, Z_S_Anbar1.Z_KeyLost, Z_S_Anbar2.Z_KeyLost, Z_Date1.Z_KeyLost, cmbUser.KeyPress
        ' Only txtCode and txtSN are passed to MDL_Num_Adad to filter their keys.
        If sender.Name = txtCode.Name OrElse sender.Name = txtSN.Name Then
            MDL_Num_Adad(e, "")
        End If
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub

        ' Enter moves focus along a fixed chain: txtCode to Z_Date1 to txtSN to Z_S_Anbar1 to
        ' CmdSNew, and Z_S_Anbar2 to cmbUser to txtSharh. From txtCode it advances only once the
        ' code is above zero.
        Select Case sender.Name
            Case txtCode.Name

                If Val(txtCode.Text) > 0 Then Z_Date1.Focus()
            Case Z_Date1.Name
                txtSN.Focus()
            Case txtSN.Name
                Z_S_Anbar1.Focus()
            Case Z_S_Anbar1.Name
                CmdSNew.Focus()
            Case Z_S_Anbar2.Name
                cmbUser.Focus()
            Case cmbUser.Name
                txtSharh.Focus()
            Case txtSharh.Name
                If DGW.RowCount > 0 Then
                    CmdSave.Focus()
                Else
                    CmdSNew.Focus()
                End If
        End Select

    End Sub
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Handled stops the grid from acting on Enter itself. With rows it edits the current one,
        ' and on an empty grid it opens a new row instead.
        e.Handled = True
        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            CmdSNew_Click(CmdSNew, Nothing)
        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdNew.Click

        If Not ESH_User.Mdl_User_New() Then Exit Sub
        ' CmdNew is disabled while in the edit state (MDL_Ob_ENTM flips it too), so here New means
        ' adding a row rather than starting a document.
        If Not CmdNew.Enabled Then
            CmdSNew_Click(CmdSNew, e)
            Exit Sub
        End If
        MDL_Ob_ENTM()

        Empty()

        If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)
        ' The new document code is whatever Max_Data returns for Code_TB of A_Tabdil.
        txtCode.Text = E_Data.Max_Data(Me, "A_Tabdil", "Code_TB", 1)

        ' Clears rows left from the previous document, so they cannot be saved under the new code.
        If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) Then Exit Sub
        If DGW.RowCount > 0 Then SMA()
        Focus_(txtCode)
    End Sub
    Private Sub Empty()
        ' Nothing on a Long gives 0, which makes the next S_Data insert. Name_TMP_Data is kept, so
        ' the same temporary table is reused.
        TableCode = Nothing
        TableName = Nothing
        txtCode.Clear()
        txtSharh.Clear()
        Z_Date1.Text = MeDate
        cmbUser.SelectedIndex = 0

        Z_S_Anbar1.Clear()
        Z_S_Anbar2.Clear()
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If DGW.RowCount = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Delete() Then Exit Sub
        ' Uses the last cell (hidden ID_FTB) as the key and cell 2 (Name_K) in the prompt. The
        ' grid is refreshed only when MsgBox_Delete returns True.
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_FTB", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value _
            , "", " آيا مايل به حذف " & Chr(13) & Chr(10) & "'" & DGW.CurrentRow.Cells(2).Value & "'" & Chr(13) & Chr(10) & " هستيد؟", True, False) Then SMA()
    End Sub

    Private Sub Z_S_Anbar_Z_Change(ByVal sender As Object) Handles Z_S_Anbar1.Z_Change
        ' Changing Z_S_Anbar1 discards all staged rows. Code_AN moves to the new id only after
        ' that delete succeeds, so a failed delete is retried on the next change.
        If Code_AN <> Z_S_Anbar1.z_ID Then
            If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) Then Exit Sub
            SMA()
            Code_AN = Z_S_Anbar1.z_ID
        End If

    End Sub

    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Edit() Then Exit Sub

        Dim MeF As Object = New Frm_A_Tabdil_Sabt
        MeF.Meform = Me
        MeF.cCode_AN = Z_S_Anbar1.z_ID
        ' The child gets the current row's ID_FTB from the last column as its TableCode.
        MeF.TableCode = DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value
        MeF.TableName = Name_TMP_Data
        MeF.cCode_F = Val(txtCode.Text)
        MeF.cDate_F = Z_Date1.Text
        MeF.ShowDialog(Me)
    End Sub

    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        CmdSNew.Focus()
        If Code_AN = 0 Then
            E_Error.MDL_MsgBox("لطفا انبار را انتخاب كنيد", Noe_Msgbox.Nofication_Ok, Me.Text, Noe_Button.Ok)
            Z_S_Anbar1.Focus()
            Exit Sub
        End If

        Dim Me_Sabt As Object = New Frm_A_Tabdil_Sabt
        Me_Sabt.cCode_F = Val(txtCode.Text)
        Me_Sabt.cDate_F = Z_Date1.Text
        Me_Sabt.cCode_AN = Z_S_Anbar1.z_ID
        ' A TableCode of Nothing tells the child it is creating a row, not editing one.
        Me_Sabt.TableCode = Nothing

        Me_Sabt.TableName = Name_TMP_Data
        Me_Sabt.Meform = Me
        Me_Sabt.ShowDialog(Me)
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Blocks calls while CmdSave is hidden or disabled, such as when the user lacks
        ' Sanad_Edit.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub

        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Z_S_Anbar1.Text = Nothing Then
            E_Error.EmptyError(Z_S_Anbar1, Z_S_Anbar1.z_Caption, "")
            Exit Sub
        ElseIf Z_S_Anbar2.Text = Nothing Then
            E_Error.EmptyError(Z_S_Anbar2, Z_S_Anbar2.z_Caption, "")
            Exit Sub
        End If

        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub

        ' Both selectors must differ. Equal ids stop the save before any stock check or write.
        If Z_S_Anbar1.z_ID = Z_S_Anbar2.z_ID Then
            E_Error.MDL_MsgBox("انبار مبدا و مقصد يكسان است", Noe_Msgbox.Error_Ok, "", Noe_Button.Ok)
            Z_S_Anbar2.Focus()
            Exit Sub
        End If
        If Not Z_SH_Shobe.Check_Validate Then Exit Sub

        ' S_Data has already emptied the temporary table, so after logging the form toggles back
        ' to browse and clears the header.
        If S_Data() Then
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.zu_S_Enqelab, txtCode.Text, Me.Text + " " + txtSharh.Text)
            Back_SMA = Windows.Forms.DialogResult.Yes
            MDL_Ob_ENTM()
            Empty()
            CmdNew.Focus()
        End If
    End Sub
    Public Sub MDL_Ob_ENTM()
        ' Each IIf inverts the current state, so two calls cancel out. For example, loading an
        ' existing record toggles once, and a save toggles back.
        CmdSave.Enabled = IIf(CmdSave.Enabled, False, True)
        CmdSNew.Enabled = IIf(CmdSNew.Enabled, False, True)
        CmdSEdit.Enabled = IIf(CmdSEdit.Enabled, False, True)
        CmdSDelete.Enabled = IIf(CmdSDelete.Enabled, False, True)

        txtCode.Enabled = IIf(txtCode.Enabled, False, True)
        txtSharh.Enabled = IIf(txtSharh.Enabled, False, True)
        Z_Date1.Enabled = IIf(Z_Date1.Enabled, False, True)
        cmbUser.Enabled = IIf(cmbUser.Enabled, False, True)
        DGW.Enabled = IIf(DGW.Enabled, False, True)
        txtSN.Enabled = IIf(txtSN.Enabled, False, True)


        CmdNew.Enabled = IIf(CmdNew.Enabled, False, True)
        Z_S_Anbar1.Enabled = IIf(Z_S_Anbar1.Enabled, False, True)
        Z_S_Anbar2.Enabled = IIf(Z_S_Anbar2.Enabled, False, True)

    End Sub
    Public Sub SMA()

        Dim Str_Sql As String
        Dim Find_Code As Long = 0
        ' Built only once per form. The copy uses Val(TableCode), so a new document (0) copies
        ' rows stored under Code_TB 0.
        If Me.Name_TMP_Data = Nothing Then
            Name_TMP_Data = Mdl_TMP_Name(Me.Name, True)
            Str_Sql = "CREATE TABLE  " & Name_TMP_Data & " (ID_FTB int IDENTITY(1,1) NOT NULL,Code_K int NOT NULL,Num_F Real NOT NULL) ON [PRIMARY]"
            If Not E_Data.Sql_Command(Me, Str_Sql, True, "", Nothing) Then Exit Sub
            If Not E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & _
            "(Code_K,Num_F)" & _
            " Select Code_K,Num_F From A_Tabdil_DTL" & _
            " Where Code_TB =" & Val(TableCode) & _
            " Order By ID_FTB", True, "", Nothing) Then Exit Sub
        End If

        ' Remembers the selected row index so the selection can be restored after rebinding.
        If DGW.RowCount > 0 Then Find_Code = DGW.CurrentRow.Index
        ' Inner joins hide staged rows whose Code_K has no match in A_T_Kala or A_Vahed. The
        ' column order (0 row number, 1 Code_K, 2 Name_K, 3 Num_F, 4 Name_VH, 5 ID_FTB) is what
        ' other methods read by position.
        Str_Sql = "Select ROW_NUMBER() OVER(ORDER BY ID_FTB) " & _
            "as 'radif' ,FK.Code_K,Name_K,FK.Num_F,A_Vahed.Name_VH, FK.ID_FTB " & _
            "from " & Name_TMP_Data & " FK Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K " & _
            "Inner Join A_Vahed On A_T_Kala.Code_VH = A_Vahed.Code_VH " & _
            "Order By ID_FTB"
        If Not E_Data.SMA(Me, DGW, Str_Sql, -1, -1) Then Exit Sub

        With DGW

            .Columns(0).Width = .Width * 0.1
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.34
            .Columns(3).Width = .Width * 0.15
            .Columns(4).Width = .Width * 0.15
            .Columns(5).Visible = False


            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد كالا"
            .Columns(2).HeaderText = "نام كالا"
            .Columns(3).HeaderText = "تعداد"
            .Columns(4).HeaderText = "واحد"
            .Columns(5).HeaderText = "ID_FTB"
        End With
        DGW.Focus()
        ' Index 0 is never reselected, and an index past the new row count is skipped. For
        ' example, with row 3 selected and three rows left, nothing is reselected.
        If DGW.RowCount > Find_Code And Find_Code > 0 Then
            DGW.Rows(Find_Code).Selected = True
        End If
    End Sub
    Public Sub L_Data()
        On Error GoTo L0

        Dim Ds1 As New DataSet
        If Not E_Data.Open_Data(Me, Ds1, "Select * from A_Tabdil" & _
                   " Where Code_TB =" & Me.TableCode, Nothing, "DB") Then Exit Sub
        Dim Dt1 As DataTable = Ds1.Tables("DB")
        If Dt1.Rows.Count = 0 Then Exit Sub

        txtCode.Text = Dt1.Rows(0)("Code_TB").ToString
        Z_Date1.Text = Dt1.Rows(0)("Date_TB").ToString
        txtSharh.Text = Dt1.Rows(0)("Sharh_TB").ToString
        txtSN.Text = Dt1.Rows(0)("SN_TB").ToString
        ' Code_AN is set before Z_S_Anbar1.z_ID. If setting z_ID raises Z_Change, the ids already
        ' match and the loaded rows are kept.
        Code_AN = Dt1.Rows(0)("Code_AN")

        Z_S_Anbar1.z_ID = Dt1.Rows(0)("Code_AN")
        Z_S_Anbar2.z_ID = Dt1.Rows(0)("Code_AN2")
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(Dt1.Rows(0)("Code_Shobe"))

        ' cmbUser index is Level_U minus the user's level. For example, user level 2 and Level_U 5
        ' give index 3. A level below the user's gives -1, which S_Data treats as unchanged.
        If Dt1.Rows(0)("Level_U") < ESH_User.z_User.Level_User Then
            cmbUser.SelectedIndex = -1
        Else
            cmbUser.SelectedIndex = Dt1.Rows(0)("Level_U") - ESH_User.z_User.Level_User
        End If
        Dt1 = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Public Function S_Data() As Boolean

        Dim Sql_Main As String = ""
        Dim Sql_DTL As String = ""
        Dim Sql_DTL2 As String = ""
        Dim Sql3 As String = ""
        Dim Sql4 As String = ""
        Dim Mojodi As Double
        ' For each row, Mojodi is the Num_F total of the other staged rows with the same Code_K.
        ' For example, two rows of one item with 3 and 4: checking the first passes 3 with Mojodi
        ' 4. Any failure returns False before anything is written.
        For I As Integer = 0 To DGW.RowCount - 1
            Mojodi = E_Data.Find_Data(Me, "Select isnull(Sum(Num_F),0) from " & Name_TMP_Data & " Where Code_K = " & Val(DGW.Rows(I).Cells(1).Value) & _
                                           " AND ID_FTB <> " & Val(DGW.Rows(I).Cells(5).Value))
            If Not Mdl_A_Mojodi(Me, Val(DGW.Rows(I).Cells(3).Value), Mojodi, DGW.Rows(I).Cells(1).Value, _
                                Z_S_Anbar1.z_ID, Val(txtCode.Text), Z_Date1.Text, False) Then Exit Function
        Next
        If TableCode = Nothing Then
            Sql_Main = "INSERT INTO A_Tabdil " & _
                               "(Code_TB,Date_TB,Code_AN,Code_AN2,Sharh_TB,SN_TB,Code_User,BGN,BGM,Noe_F,Level_U,ID_Sys,Code_Shobe) "

            Sql_Main = Sql_Main & " VALUES( "
            Sql_Main = Sql_Main & "  " & Val(txtCode.Text) & " "
            Sql_Main = Sql_Main & ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ", " & Z_S_Anbar1.z_ID & " "
            Sql_Main = Sql_Main & ", " & Z_S_Anbar2.z_ID & " "
            Sql_Main = Sql_Main & ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ",'" & Replace(txtSN.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ", " & ESH_User.z_User.Code_User & " "
            Sql_Main = Sql_Main & ", " & 1 & " "
            Sql_Main = Sql_Main & ", " & 1 & " "
            ' BGN, BGM and Noe_F are written as the fixed values 1, 1 and 40.
            Sql_Main = Sql_Main & ", " & 40 & " "
            Sql_Main = Sql_Main & ", " & (ESH_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            Sql_Main = Sql_Main & ", " & MdlsLock.ID_SYS & " "

            Sql_Main &= "," & Z_SH_Shobe.Null_String()
            Sql_Main = Sql_Main & ")"
        Else

            Sql_Main = "Update A_Tabdil Set "
            Sql_Main = Sql_Main & " Code_TB  = " & Val(txtCode.Text) & " "
            Sql_Main = Sql_Main & ", Date_TB  ='" & Replace(Z_Date1.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ", SN_TB  ='" & Replace(txtSN.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ", Code_AN = " & Z_S_Anbar1.z_ID & " "
            Sql_Main = Sql_Main & ", Code_AN2 = " & Z_S_Anbar2.z_ID & " "
            Sql_Main = Sql_Main & ", Sharh_TB   ='" & Replace(txtSharh.Text, "'", "''") & "' "
            Sql_Main = Sql_Main & ", Code_User= " & ESH_User.z_User.Code_User & " "
            Sql_Main = Sql_Main & ", BGN= " & 1 & " "
            Sql_Main = Sql_Main & ", Noe_F= " & 40 & " "
            ' With index -1 the column is assigned to itself, keeping the stored Level_U.
            Sql_Main = Sql_Main & ", Level_U= " & IIf(cmbUser.SelectedIndex < 0, "Level_U", ESH_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            Sql_Main = Sql_Main & ", ID_SYS= " & MdlsLock.ID_SYS & " "

            Sql_Main &= ",Code_Shobe = " & Z_SH_Shobe.Null_String()
            ' Matches on the old TableCode, so editing txtCode renumbers the header.
            Sql_Main = Sql_Main & " Where Code_TB = " & TableCode
        End If

        ' Old rows are deleted by the old code and the staged rows are copied under txtCode. All
        ' of it goes as one batch with the header statement; Sql3 and Sql4 stay empty.
        Sql_DTL = "Delete From A_Tabdil_DTL Where Code_TB=" & Val(TableCode)

        Sql_DTL2 = "INSERT INTO A_Tabdil_DTL " & _
            "(Code_TB, Code_K,Num_F)" & _
            " Select " & Val(txtCode.Text) & ", Code_K,Num_F From " & Name_TMP_Data

        If Not E_Data.Sql_Command(Me, Sql_Main & vbCrLf & Sql_DTL & vbCrLf & Sql_DTL2 & vbCrLf & Sql3 & vbCrLf & Sql4, True, "", Nothing) Then Exit Function
        ' The temporary table is emptied only after the batch succeeds, so a failed save keeps the
        ' staged rows for another try.
        If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) Then Exit Function

        S_Data = True
    End Function
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TMI_New.Click, TMI_Edit.Click, TMI_RPT_Kartex.Click, TMI_Delet.Click
        ' Menu items are routed by sender name to the matching button handlers. Kardex needs a
        ' current row and uses its Code_K with Z_S_Anbar1 and the date.
        Select Case sender.name
            Case Me.TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case Me.TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case Me.TMI_Delet.Name
                CmdSDelete_Click(CmdSDelete, e)
            Case Me.TMI_RPT_Kartex.Name
                If DGW.RowCount > 0 Then
                    Mdl_A_G_Kardex(Me, Zen_Noe_Prv.zn_A_Kardex, Val(DGW.CurrentRow.Cells(1).Value), Z_S_Anbar1.z_ID, Z_Date1.Text, "", 0, 0)
                End If
        End Select
    End Sub

End Class
