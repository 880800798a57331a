' Lets the user add a new item or edit an existing one, keeping the item's unit rows in a per-form
' scratch table until save. Load creates that scratch table and reads the required code length. If
' TableCode is set, it fills the fields and copies the item's unit rows into the scratch table;
' otherwise it proposes the next code for the group. Save checks the input, then sends one batch
' that writes the item row, deletes its old unit rows and copies the scratch rows back. Exit drops
' the scratch table.
Imports RALVELIN.Public
Imports System.Data.SqlClient
Public Class Frm_A_T_Kala
    ''' <summary>
    ''' Set by the caller before the form loads; a value above zero makes Frm_Load call L_data and
    ''' edit that item, while zero means a new item.
    ''' </summary>
    Public TableCode As Long 'مشخص کننده این است که از این فرم به منظور نمایش اطلاعات کاربر انتخاب شده استفاده شده
    Public TableName As String 'مشخص کننده این است که از این فرم به منظور نمایش اطلاعات کاربر انتخاب شده استفاده شده
    Dim EditMode As Boolean = False    'فعال کننده مد ویرایش
    ''' <summary>
    ''' Name of the scratch table built in Frm_Load. L_data and S_Data read and write it, CmdExit
    ''' drops it, and Button1 passes it to the list form.
    ''' </summary>
    Dim Tmp_Filde As String
    ''' <summary>
    ''' Required item code length from A_Setting. Zero means no exact length is enforced and the
    ''' code box falls back to a maximum of 7 characters.
    ''' </summary>
    Dim Len_Kala As Integer
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        ' Runs after Close has raised FormClosing and drops the scratch table through the
        ' Del_Filde command.
        E_Data.Sql_Command(Me, "Del_Filde '" & Tmp_Filde & "'", True, "", Nothing)
    End Sub

    Dim Code_Groh As Long

    ''' <summary>
    ''' The group code is stored before InitializeComponent; Frm_Load later uses it for the group
    ''' selector and for the proposed code.
    ''' </summary>
    Public Sub New(ByVal Code_Groh As Long)
        Me.Code_Groh = Code_Groh
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Tmp_Filde = Mdl_TMP_Name(Me.Name, True)

        ' The columns match those copied from and back to A_Vahed_K. If creation fails, loading
        ' stops and no other field is set up.
        If Not E_Data.Sql_Command(Me, "CREATE TABLE  " & Tmp_Filde & " (ID_KVH [int] IDENTITY(1,1) NOT NULL,Num_KVH [real] NOT NULL,Code_VH smallint Not Null, Zarib [bit] NOT NULL,Tolerans [smallint] NOT NULL,BGN [tinyint] NOT NULL) ", True, "", Nothing) Then Return

        Len_Kala = E_Data.Find_Data(Me, "Select LEN_Kala From A_Setting")

        ' For example, a setting of 5 limits the box to 5 characters, and CmdSave then requires
        ' exactly 5; a setting of 0 allows up to 7 with no exact length.
        Me.txtCode.MaxLength = IIf(Len_Kala = 0, 7, Len_Kala)

        Z_S_Groh.ID = Code_Groh

        If TableCode > 0 Then
            L_data()
        Else
            ' A new item gets a proposed code from dbo.Max_Kala for this group. The user may still
            ' change it.
            txtCode.Text = E_Data.Find_Data(Me, "Select dbo.Max_Kala(" & Code_Groh & ")")
        End If
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler does nothing unless the save button is both visible and enabled, so direct
        ' calls respect the button's state.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Val(txtCode.Text) < 1 Then E_Error.EmptyError(txtCode, Label1.Text, "") : Exit Sub
        If Len_Kala > 0 AndAlso Not txtCode.Text.Trim.Length = Len_Kala Then E_Error.MDL_MsgBox("كد كالا بايد " & Len_Kala & " كاراكتري باشد") : Exit Sub
        ' The query leaves out the record being edited, because its own code is excluded. For
        ' example, when editing code 1005 its own name does not count as a duplicate. For a new
        ' item the exclusion is code 0. On a match the user may still choose to save.
        If E_Data.Find_Data(Me, "select Code_K From A_T_Kala Where Name_K ='" & Replace(txtName.Text.Trim, "'", "''") & "' And Code_K <>" & IIf(EditMode, TableCode, 0)) <> Nothing Then If Not E_Error.MDL_MsgBox("نام اين كالا قبلا تعريف شده است، آيا مايل به ذخيره مجدد هستيد؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.msgbox_yesno) = MsgBoxResult.Yes Then Exit Sub
        If txtName.Text = "" Then E_Error.EmptyError(txtName, Label2.Text, "") : Exit Sub
        If Z_S_Vahed.Text = Nothing Then E_Error.EmptyError(Z_S_Vahed, Z_S_Vahed.z_Caption, "") : Exit Sub
        If Z_S_Groh.Text = Nothing Then E_Error.EmptyError(Z_S_Groh, Z_S_Groh.Caption, "") : Exit Sub
        If Z_S_Hesab.Text = Nothing Then E_Error.EmptyError(Z_S_Hesab, Z_S_Hesab.z_Caption, "") : Exit Sub
        If Z_S_Noe.Text = Nothing Then E_Error.EmptyError(Z_S_Noe, Z_S_Noe.z_Caption, "") : Exit Sub
        S_Data()
        txtCode.Focus()
    End Sub

    Public Sub L_data() 'بارگیزی اطلاعات
        On Error GoTo L0
        Dim ds As New DataSet
        ' The query result lands in the table named "DB". A failed open or a missing row returns
        ' early with EditMode still False, so a later save would insert.
        If Not E_Data.Open_Data(Me, ds, "Select * from A_T_Kala Where Code_K = " & TableCode, Nothing, "DB") Then Return
        Dim dt As DataTable = ds.Tables("DB")
        If dt.Rows.Count = 0 Then Return
        'ذخيره انواع واحد محصول در جدول موقت 
        If Not E_Data.Sql_Command(Me, "INSERT INTO " & Tmp_Filde & " ( Num_KVH, Code_VH,Zarib, Tolerans,BGN) Select Num_KVH,Code_VH, Zarib, Tolerans,BGN From A_Vahed_K Where Code_K =" & Val(TableCode) & " Order By Code_KVH", True, "", Nothing) Then Return
        EditMode = True
        ' The first eight columns are read by position and must stay in the order Code_K, Name_K,
        ' SN_K, Name_KE, Matn, Min_K, Max_K, Had_K.
        txtCode.Text = dt.Rows(0).Item(0).ToString
        txtName.Text = dt.Rows(0).Item(1).ToString
        txtSN.Text = dt.Rows(0).Item(2).ToString
        txtName_E.Text = dt.Rows(0).Item(3).ToString
        txtMatn.Text = dt.Rows(0).Item(4).ToString
        txtMin.Text = Val(dt.Rows(0).Item(5))
        txtMax.Text = Val(dt.Rows(0).Item(6))
        txtHad.Text = Val(dt.Rows(0).Item(7))
        ' Each selector supplies its own column name through z_ID_Name; S_Data uses the same name
        ' in the update.
        Z_S_Vahed.z_ID = dt.Rows(0).Item(Z_S_Vahed.z_ID_Name)
        Z_S_Groh.ID = dt.Rows(0).Item("Code_A_Groh")
        Z_S_Hesab.z_ID = dt.Rows(0).Item(Z_S_Hesab.z_ID_Name)
        Z_S_Noe.z_ID = dt.Rows(0).Item(Z_S_Noe.z_ID_Name)
        txtPrice_1.Text = Val(dt.Rows(0).Item("Price_Pish"))
        txtPrice_2.Text = Val(dt.Rows(0).Item("Price_Pish_2"))
        txtPrice_3.Text = Val(dt.Rows(0).Item("Price_Pish_3"))
        User_Info1.Z_Load(dt.Rows(0).Item("Code_User"))
        ' Once the item appears in A_Faktor_DTL, its unit and account can no longer be changed
        ' here.
        If Not E_Data.Find_Data(Me, "Select Code_K From A_Faktor_DTL Where Code_K = " & TableCode) = Nothing Then
            Z_S_Vahed.Enabled = False
            Z_S_Hesab.Enabled = False
        End If
        dt = Nothing
        Exit Sub
' Any runtime error in this method jumps here through On Error and is shown in the error box.
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' The result stays False unless the batch succeeds and Return True is reached; the error
        ' path also returns False.
        S_Data = False
        'نوشتن دستور SQL
        Dim SQL As String = ""
        If EditMode Then
            SQL = " Update A_T_Kala Set "
            ' The update can change the code itself, because the Where clause uses the original
            ' TableCode. For example, editing 1005 to 1010 updates the row found under 1005.
            SQL += "Code_K = " & Val(txtCode.Text)
            SQL += ",Name_K = '" & Replace(txtName.Text.Trim, "'", "''") & "'"
            SQL += ",SN_K='" & Replace(txtSN.Text.Trim, "'", "''") & "'"
            SQL += ",Name_KE='" & Replace(txtName_E.Text.Trim, "'", "''") & "'"
            SQL += ",Matn = '" & Replace(txtMatn.Text.Trim, "'", "''") & "'"
            SQL += ",Min_K=" & Val(txtMin.Text)
            SQL += ",Max_K=" & Val(txtMax.Text)
            SQL += ",Had_K=" & Val(txtHad.Text)
            SQL += ",Price_Pish=" & Val(txtPrice_1.Text)
            SQL += "," & Z_S_Vahed.z_ID_Name & "=" & Val(Z_S_Vahed.z_ID)
            SQL += ",Code_A_Groh =" & Val(Z_S_Groh.ID)
            SQL += "," & Z_S_Hesab.z_ID_Name & "=" & Val(Z_S_Hesab.z_ID)
            SQL += "," & Z_S_Noe.z_ID_Name & "=" & Val(Z_S_Noe.z_ID)
            ' BGN is always written as 1, both here and in the insert.
            SQL += ",BGN =  1"
            SQL += ",Code_User = " & RALVELIN_User.z_User.Code_User
            SQL += ",Price_Pish_2=" & Val(txtPrice_2.Text)
            SQL += ",Price_Pish_3=" & Val(txtPrice_3.Text)
            SQL += " Where Code_K =" & TableCode
        Else
            SQL = "Insert into A_T_Kala (Code_K,Name_K,SN_K,Name_KE,Matn,Min_K,Max_K,Had_K,Code_VH,Code_AT,Code_A_KNoe,Code_A_Groh,BGN,Price_Pish,Price_Pish_2,Price_Pish_3,Code_User) values("
            SQL &= Val(txtCode.Text)
            SQL += ",'" & Replace(txtName.Text.Trim, "'", "''") & "'"
            SQL += ",'" & Replace(txtSN.Text.Trim, "'", "''") & "'"
            SQL += ",'" & Replace(txtName_E.Text.Trim, "'", "''") & "'"
            SQL += ",'" & Replace(txtMatn.Text.Trim, "'", "''") & "'"
            SQL += "," & Val(txtMin.Text)
            SQL += "," & Val(txtMax.Text)
            SQL += "," & Val(txtHad.Text)
            SQL += "," & Val(Z_S_Vahed.z_ID)
            SQL += "," & Val(Z_S_Hesab.z_ID)
            SQL += "," & Val(Z_S_Noe.z_ID)
            SQL += "," & Val(Z_S_Groh.ID)
            SQL += ",1 "
            SQL += "," & Val(txtPrice_1.Text)
            SQL += "," & Val(txtPrice_2.Text)
            SQL += "," & Val(txtPrice_3.Text)
            SQL += "," & RALVELIN_User.z_User.Code_User
            SQL += " )"
        End If
        Dim Delete_K As String = ""
        Dim Insert_K As String = ""
        Delete_K = " Delete From A_Vahed_K Where Code_K= " & Val(TableCode) & " "
        ' Old unit rows are removed under the original code, and the scratch rows are inserted
        ' under the code now in the box. Continuing the example, rows for 1005 are deleted and
        ' rows for 1010 are inserted.
        Insert_K = " INSERT INTO A_Vahed_K (Code_K,Num_KVH, Code_VH,Zarib, Tolerans,BGN) Select " & Val(txtCode.Text) & ",Num_KVH,Code_VH, Zarib, Tolerans,BGN From " & Tmp_Filde
        ' The item statement, the delete and the insert go to the server as one command text
        ' separated by line breaks. On failure the function returns False with no log entry.
        If Not E_Data.Sql_Command(Me, SQL & vbCrLf & Delete_K & vbCrLf & Insert_K, True, "", Nothing) Then Exit Function
        ' The action is logged as an update for both new and edited items.
        RALVELIN_Public.User_Log(User.ZS_User_Log.ZE_Update, txtCode.Text, Me.Text & " " & txtName.Text)
        ' DialogResult Yes tells the caller that the item was saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function


    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHad.KeyPress, txtMax.KeyPress, txtMin.KeyPress, txtSN.KeyPress, txtCode.KeyPress, txtName.KeyPress, txtMatn.KeyPress, Z_S_Groh.Z_KeyLost, txtName_E.KeyPress, txtPrice_1.KeyPress, Z_S_Noe.Z_KeyLost, Z_S_Hesab.Z_KeyLost, Z_S_Vahed.Z_KeyLost
        ' sender is typed as Object, so Name and text are resolved late-bound at run time.
        Select Case sender.Name
            Case txtCode.Name, txtSN.Name
                ' The code and SN boxes call MDL_Num_Adad with an empty second argument. The min,
                ' max and Had boxes pass "." instead.
                Call MouseKeybord.MDL_Num_Adad(e, "")
            Case txtMin.Name, txtMax.Name, txtHad.Name
                Call MouseKeybord.MDL_Num_Adad(e, ".")
        End Select
        ' Enter moves focus along the field order and ends on the save button. The code and name
        ' boxes advance only when they are not empty. Price_2 and Price_3 are not wired to this
        ' handler.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Select Case sender.Name
                Case txtCode.Name
                    If sender.text <> "" Then txtName.Focus()
                Case txtName.Name
                    If sender.text <> "" Then txtSN.Focus()
                Case txtSN.Name
                    txtName_E.Focus()
                Case txtName_E.Name
                    txtMatn.Focus()
                Case txtMatn.Name
                    txtMin.Focus()
                Case txtMin.Name
                    txtMax.Focus()
                Case txtMax.Name
                    txtHad.Focus()
                Case txtHad.Name
                    Z_S_Vahed.Focus()
                Case Z_S_Vahed.Name
                    Z_S_Groh.Focus()
                Case Z_S_Groh.Name
                    Z_S_Hesab.Focus()
                Case Z_S_Hesab.Name
                    Z_S_Noe.Focus()
                Case Z_S_Noe.Name
                    txtPrice_1.Focus()
                Case txtPrice_1.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The list form receives the scratch table name so it can work on the same unit rows that
        ' S_Data later copies.
        Call Mdl_Form_Load(Me, New Frm_A_T_List, 0, Tmp_Filde, False, True)
    End Sub

End Class
