Imports ESH.Data
''' <summary>
''' The record list behind every Ze_Noe_Main menu job: it lists one kind's table, opens that kind's
''' own edit form with TableCode for New and Edit, deletes plain definitions and, in pick mode,
''' returns the chosen code through MSH_Code with DialogResult OK.
''' </summary>
Public Class Frm_MSH
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Noe_Form picks the table in Set_Kind and the editor in Edit_Form and Open_Edit; for the two
    ''' cash kinds its integer value is also the Code_K_Noe value the list keeps.
    ''' </summary>
    Protected Noe_Form As Z_SH.Ze_Noe_Main
    ''' <summary>
    ''' In pick mode CmdSelect is shown, and Enter or a double-click in the grid chooses the row
    ''' instead of editing it.
    ''' </summary>
    Protected IS_Select As Boolean
    ''' <summary>
    ''' A positive Code_Edit makes Frm_Load open that record straight after the first listing.
    ''' </summary>
    Protected Code_Edit As Object
    ''' <summary>
    ''' Either a whole query starting with Select, which List_SQL uses unchanged, or a condition
    ''' starting with AND, which is appended after "Where 1 = 1".
    ''' </summary>
    Protected x_SQL As String
    ' The kind's table, its code column, the columns listed, an in-memory row filter, the
    ' database that holds it, and whether a row may be deleted from the list.
    Protected xTable As String
    Protected xKey As String
    Protected xCols As String = "*"
    ''' <summary>
    ''' A DataView row filter expression; empty keeps every row read.
    ''' </summary>
    Protected xFilter As String = ""
    ''' <summary>
    ''' Set in New to E_Data and switched by Set_Kind to ESH_SData for companies and periods; custom
    ''' columns from Custome_SMA are only looked up while it is E_Data.
    ''' </summary>
    Protected xDB As Databank
    ''' <summary>
    ''' Besides hiding the button, cmdDelete_Click checks the button's visibility, so a delete
    ''' cannot run for a kind that turns this off.
    ''' </summary>
    Protected IS_Delete As Boolean = True
    ' The name the user's form permissions are kept under.
    Protected xPerm As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New(ByVal cNoe_Form As Z_SH.Ze_Noe_Main, ByVal Main_IS_Select As Boolean, ByVal cCode_Edit As Object, ByVal cx_SQL As String)
        InitializeComponent()
        Noe_Form = cNoe_Form
        IS_Select = Main_IS_Select
        Code_Edit = cCode_Edit
        x_SQL = cx_SQL
        ' Must be assigned before Set_Kind runs, because Set_Kind overwrites it for the
        ' system-data kinds; assigning it afterwards would send those kinds to E_Data.
        xDB = E_Data
        ' The permission key is the enum member's name, so New, Edit and Delete all check the same
        ' entry for one kind.
        xPerm = cNoe_Form.ToString
        ' Set_Kind is overridable and runs inside this constructor, so a subclass override runs
        ' before that subclass's own field initializers and cannot rely on them.
        Set_Kind()
    End Sub

    ''' <summary>Each kind's table and code column, as its own edit form reads them.</summary>
    Protected Overridable Sub Set_Kind()
        ' A kind with no case here leaves xTable Nothing, so SMA lists nothing and the list stays
        ' empty.
        Select Case Noe_Form
            Case Z_SH.Ze_Noe_Main.zn_ST_Company : K("E_Company", "Code_Comp", "تعريف شركتها") : xDB = ESH_SData
            Case Z_SH.Ze_Noe_Main.zn_ST_Dore : K("E_Dore", "Code_Dore", "تعريف دوره مالي") : xDB = ESH_SData
            Case Z_SH.Ze_Noe_Main.zn_ST_User : K("User_Setting", "Code_User", "تعريف كاربران") : xCols = "Code_User,Name_User"
            Case Z_SH.Ze_Noe_Main.zn_S_Shobe : K("S_Shobe", "Code_Shobe", "تعريف شعبه ها")
            Case Z_SH.Ze_Noe_Main.zn_H_Sotoh : K("H_Sotoh", "Code_Sath", "تعريف سطوح")
            Case Z_SH.Ze_Noe_Main.zn_H_Groh : K("H_Groh", "Code_Groh", "تعريف گروه حسابها")
            ' Voucher lists never delete from here; Open_Edit sends this kind to Mdl_Edit_Sanad
            ' instead of an edit form.
            Case Z_SH.Ze_Noe_Main.zn_S_Asnad : K("HS_Sanad", "Code_S", "اسناد حسابداري") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_HS_Tankhah : K("HS_Tankhah", "Code_TN", "تنخواه") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_HBank : K("K_HBank", "Code_HB", "تعريف حسابهاي بانكي")
            Case Z_SH.Ze_Noe_Main.zn_K_Sandogh : K("K_Sandogh", "Code_HS", "تعريف صندوقها")
            Case Z_SH.Ze_Noe_Main.zn_K_Daste : K("K_Daste", "Code_KD", "تعريف دسته چكها")
            ' Both cash kinds read K_Naghd; the in-memory xFilter keeps only the rows whose
            ' Code_K_Noe equals this kind's enum value.
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd, Z_SH.Ze_Noe_Main.zn_K_D_Naghd
                K("K_Naghd", "Code_KN", IIf(Noe_Form = Z_SH.Ze_Noe_Main.zn_K_P_Naghd, "پرداخت نقدي", "دريافت نقدي"))
                xFilter = "Code_K_Noe = " & CInt(Noe_Form) : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_Variz : K("K_Variz", "Code_VR", "واريز به بانك") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_Internet : K("K_Internet", "Code_KI", "حواله هاي اينترنتي") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_Posht : K("K_Poshtiban", "Code_PS", "انتقال از پشتيبان") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_Check_S : K("K_Check_S", "Code_Check", "چكهاي صادره") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_K_V_Check : K("K_V_Check", "Code_VC", "چكهاي دريافتي") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_A_T_Anbar : K("A_T_Anbar", "Code_AN", "تعريف انبارها")
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hesab : K("A_T_Hesab", "Code_AT", "تعريف حسابهاي انبار")
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vizitor : K("A_T_Vizitor", "Code_AV", "تعريف واسطه هاي فروش")
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hazine : K("A_T_Hazine", "Code_AHZ", "تعريف هزينه هاي فاكتور")
            ' This kind has no entry in Edit_Form; Open_Edit handles it with Frm_New_Select.
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vahed : K("A_Vahed", "Code_VH", "تعريف واحدهاي سنجش")
            Case Z_SH.Ze_Noe_Main.zn_A_Person : K("A_T_Person", "Code_AP", "تعريف اشخاص")
            Case Z_SH.Ze_Noe_Main.zn_A_Price : K("A_Price_List", "ID_Price", "ليست قيمت")
            Case Z_SH.Ze_Noe_Main.zn_A_F_Tolid_Formula : K("A_Tolid_Formula", "Code_TF", "فرمول توليد") : IS_Delete = False
            ' The warehouse code in A_R_Anbar is read once, when the form is built.
            Case Z_SH.Ze_Noe_Main.zn_A_Rialy : K("A_Rialy", "ID_A_Ri", "ريالي كردن انبار") : xFilter = "Code_AN = " & A_R_Anbar : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_KH_Khadamat : K("KH_Khadamat", "Code_KH", "فاكتورهاي خدمات") : IS_Delete = False
            Case Z_SH.Ze_Noe_Main.zn_KH_T_DTL : K("KH_T_DTL", "Code_KHS", "تعريف خدمات")
            Case Z_SH.Ze_Noe_Main.zn_SMS_Panel : K("SMS_I_Panel", "Code_IPn", "پنلهاي پيامك")
        End Select
    End Sub
    ''' <summary>
    ''' Sets table, key and caption together; xCols, xFilter and IS_Delete keep their defaults
    ''' unless the case sets them afterwards.
    ''' </summary>
    Protected Sub K(ByVal cTable As String, ByVal cKey As String, ByVal cCaption As String)
        xTable = cTable : xKey = cKey : Me.Text = cCaption
    End Sub

    ''' <summary>The kind's own edit form; Nothing where the kind has none in this program.</summary>
    Protected Overridable Function Edit_Form() As Object
        Select Case Noe_Form
            Case Z_SH.Ze_Noe_Main.zn_ST_Company : Return New Frm_ST_Company
            Case Z_SH.Ze_Noe_Main.zn_ST_Dore : Return New Frm_ST_Dore
            Case Z_SH.Ze_Noe_Main.zn_ST_User : Return New Frm_ST_User
            Case Z_SH.Ze_Noe_Main.zn_S_Shobe : Return New Frm_S_Shobe
            Case Z_SH.Ze_Noe_Main.zn_H_Sotoh : Return New Frm_H_Sotoh
            Case Z_SH.Ze_Noe_Main.zn_H_Groh : Return New Frm_H_Groh
            Case Z_SH.Ze_Noe_Main.zn_HS_Tankhah : Return New Frm_HS_Tankhah
            Case Z_SH.Ze_Noe_Main.zn_K_HBank : Return New Frm_K_Hesab
            Case Z_SH.Ze_Noe_Main.zn_K_Sandogh : Return New Frm_K_Sandogh
            Case Z_SH.Ze_Noe_Main.zn_K_Daste : Return New Frm_K_Daste
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd, Z_SH.Ze_Noe_Main.zn_K_D_Naghd : Return New Frm_K_Naghd
            Case Z_SH.Ze_Noe_Main.zn_K_Variz : Return New Frm_K_Variz
            Case Z_SH.Ze_Noe_Main.zn_K_Internet : Return New Frm_K_Internet
            Case Z_SH.Ze_Noe_Main.zn_K_Posht : Return New Frm_K_Posht
            Case Z_SH.Ze_Noe_Main.zn_K_Check_S : Return New Frm_K_C_Sodor
            Case Z_SH.Ze_Noe_Main.zn_K_V_Check : Return New Frm_K_V_Check
            Case Z_SH.Ze_Noe_Main.zn_A_T_Anbar : Return New Frm_A_T_Anbar
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hesab : Return New Frm_A_T_Hesab
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vizitor : Return New Frm_A_T_Vizitor
            Case Z_SH.Ze_Noe_Main.zn_A_T_Hazine : Return New Frm_A_T_Hazine
            Case Z_SH.Ze_Noe_Main.zn_A_Person : Return New Frm_A_T_Person
            Case Z_SH.Ze_Noe_Main.zn_A_Price : Return New Frm_A_Price
            Case Z_SH.Ze_Noe_Main.zn_A_F_Tolid_Formula : Return New frm_A_Tolid_Formula
            Case Z_SH.Ze_Noe_Main.zn_A_Rialy : Return New Frm_A_Rialy_New
            Case Z_SH.Ze_Noe_Main.zn_KH_Khadamat : Return New Frm_KH_Khadamat
            Case Z_SH.Ze_Noe_Main.zn_KH_T_DTL : Return New Frm_KH_T_Dtl
        End Select
        ' Returning Nothing makes Open_Edit leave without opening anything or reloading the list.
        Return Nothing
    End Function

    ''' <summary>Opens the record (0 for a new one) in the kind's edit form, then reloads the list.</summary>
    Protected Overridable Sub Open_Edit(ByVal xCode As Long)
        Select Case Noe_Form
            Case Z_SH.Ze_Noe_Main.zn_S_Asnad
                Mdl_Edit_Sanad(Me, xCode, 0)
            Case Z_SH.Ze_Noe_Main.zn_A_T_Vahed
                ' Units are a plain code and title, kept by the program's own Frm_New_Select.
                Dim frm As Object = New Frm_New_Select()
                ' frm is typed Object, so these properties are bound late, by name, at run time.
                frm.Name_Fild = xTable
                frm.Name_ID = xKey
                frm.Name_Name = "Name_VH"
                frm.me_Caption = Me.Text
                frm.Code_Data = xCode
                frm.ShowDialog(Me)
            Case Else
                Dim frm As Object = Edit_Form()
                ' Leaving here also skips the reload at the end.
                If frm Is Nothing Then Exit Sub
                ' The treasury cash forms read their kind from TableName.
                MDL_Form_Load(Me, frm, IIf(xCode = 0, Nothing, CStr(xCode)), IIf(xTable = "K_Naghd", CStr(CInt(Noe_Form)), Nothing), False, True)
        End Select
        ' Reloads once the edit form or dialog returns, so added or changed rows show in the grid.
        SMA()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CmdSelect.Visible = IS_Select
        cmdDelete.Visible = IS_Delete
        SMA()
        ' Val of a non-numeric or zero Code_Edit gives 0, which opens nothing.
        If Code_Edit IsNot Nothing AndAlso Val(Code_Edit) > 0 Then Open_Edit(Val(Code_Edit))
    End Sub

    ''' <summary>The list query: the caller's own SQL when it gives a whole query, otherwise the
    ''' kind's table (custom columns from S_Costume_MSH where set) with the caller's condition, which
    ''' begins with AND as a picker's Z_SQL does.</summary>
    Public Function List_SQL() As String
        ' A whole query ignores xCols, xFilter's table choice and the ordering by xKey; its own
        ' columns and order are shown.
        If x_SQL <> Nothing AndAlso x_SQL.TrimStart.StartsWith("Select", StringComparison.OrdinalIgnoreCase) Then Return x_SQL
        Dim Cols As String = xCols
        ' Custom columns replace only the default "*"; a kind that sets its own xCols, such as
        ' users, keeps them.
        If xDB Is E_Data And xCols = "*" Then
            Dim Custom As String = Custome_SMA(xTable)
            If Custom <> Nothing Then Cols = Custom
        End If
        ' For K_V_Check with x_SQL " AND Price > 0" and no custom columns this gives "Select *
        ' From K_V_Check Where 1 = 1  AND Price > 0 Order By Code_VC".
        Return "Select " & Cols & " From " & xTable & IIf(x_SQL <> Nothing, " Where 1 = 1 " & x_SQL, "") & " Order By " & xKey
    End Function

    Public Sub SMA()
        If xTable = Nothing Then Exit Sub
        Dim DS As New DataSet
        ' If reading fails, the grid keeps its previous rows.
        If xDB.Open_Data(Me, DS, List_SQL(), Nothing, "DB") = False Then Exit Sub
        ' The kind's own filter is applied to the rows read, so no value goes into the SQL.
        DGW.DataSource = New DataView(DS.Tables("DB"), xFilter, "", DataViewRowState.CurrentRows)
    End Sub

    ''' <summary>The code of the current row, 0 when there is none.</summary>
    Public Function Current_Code() As Long
        If DGW.CurrentRow Is Nothing Then Return 0
        ' When the columns listed lack the key column, the first column is taken as the code; a
        ' blank or non-numeric cell gives 0.
        If DGW.Columns.Contains(xKey) Then Return Val(DGW.CurrentRow.Cells(xKey).Value & "")
        Return Val(DGW.CurrentRow.Cells(0).Value & "")
    End Function

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' A row whose code reads as 0 cannot be picked, and nothing is picked outside pick mode.
        If CmdSelect.Visible = False Or Current_Code() = 0 Then Exit Sub
        ' The caller reads MSH_Code after seeing DialogResult OK.
        MSH_Code = Current_Code()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' The user's general right to add is checked first, then the permission kept for this kind
        ' under xPerm.
        If ESH_User.Mdl_User_New() = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(xPerm, True) = False Then Exit Sub
        Open_Edit(0)
    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If Current_Code() = 0 Then Exit Sub
        If ESH_User.Mdl_User_Edit() = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(xPerm, True) = False Then Exit Sub
        Open_Edit(Current_Code())
    End Sub
    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.Visible = False Or Current_Code() = 0 Then Exit Sub
        If ESH_User.Mdl_User_Delete() = False Then Exit Sub
        If ESH_User.Mdl_User_FormS(xPerm, True) = False Then Exit Sub
        ' The list is reloaded only when MsgBox_Delete reports True.
        If xDB.MsgBox_Delete(Me, xTable, xKey, Current_Code(), "", "", True, False) = True Then SMA()
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Marking the key handled keeps the grid from moving to the next row on Enter, so the
        ' chosen row stays current.
        e.Handled = True
        If CmdSelect.Visible Then CmdSelect_Click(CmdSelect, Nothing) Else CmdEdit_Click(CmdEdit, Nothing)
    End Sub
    ''' <summary>
    ''' A double-click does what Enter does: picks in pick mode, edits otherwise.
    ''' </summary>
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If CmdSelect.Visible Then CmdSelect_Click(CmdSelect, Nothing) Else CmdEdit_Click(CmdEdit, Nothing)
    End Sub
End Class
