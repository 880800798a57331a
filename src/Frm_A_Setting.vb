' Lets the user view and edit the row of the A_Setting table, which holds text templates with
' @CODE@ and @DATE@ placeholders, barcode and item-code settings, two percentages with their
' account codes, and period codes. On load the form reads the table and inserts a default row
' first if it is empty, then copies each column into its control. Many text boxes share their
' column's name, so the control's Name serves as the column key in both reading and writing.
' Saving checks the item-code value and five Z_Sarfasl fields, then S_Data writes every control
' back in one UPDATE and sets DialogResult to Yes.
Imports ESH.Data
Imports ESH.Error
Imports System.Data.SqlClient
Imports ESH.Public
Imports ESH.Tools

Public Class Frm_A_Setting
    Public TableCode As Long
    Public TableName As String 'نام جدول برای این کلاس
    ''' <summary>
    ''' Set to True by L_data only once a row is known to exist; S_Data builds its UPDATE only when
    ''' this is True.
    ''' </summary>
    Private EditMode As Boolean = False 'برای تعیین حالت ویرایش

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A default only; L_data replaces it with the stored Noe_Barcode.
        cmbNoe.SelectedIndex = 0
        ' cmbUser must be filled before L_data runs, because L_data sets its SelectedIndex from
        ' User_BGN and an index past the end of the list throws.
        Call ESH_User.Mdl_Lelvel_Local(cmbUser, True)
        Call L_data()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public, so this guard stops a save even when it is called directly while
        ' the button is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' Compares the numeric value, not the text length: "8" stops here, while "7" or an empty
        ' box (Val gives 0) goes on.
        If Val(txtCode.Text) > 7 Then
            txtCode.Focus()
            E_Error.MDL_MsgBox("كد كالا بيشتر از 7 كاراكتر نمي تواند باشد", , "", ESH_Error.Noe_Button.OK)
            Exit Sub
        End If
        ' Each Z_Sarfasl control must report True; the first False ends the save before anything
        ' is written.
        If Z_Sarfasl1.IS_Sarfasl_Ejbar(False) = False Then Exit Sub
        If Z_Sarfasl2.IS_Sarfasl_Ejbar(False) = False Then Exit Sub
        If Z_Sarfasl3.IS_Sarfasl_Ejbar(False) = False Then Exit Sub
        If Z_Sarfasl4.IS_Sarfasl_Ejbar(False) = False Then Exit Sub
        If Z_Sarfasl5.IS_Sarfasl_Ejbar(False) = False Then Exit Sub
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    ''' <summary>
    ''' Fills the form from the first row of A_Setting and sets EditMode so a later save runs an
    ''' UPDATE.
    ''' </summary>
    Public Sub L_data()
        On Error GoTo ERR_
LOAD_:
        Dim Ds As New DataSet
        ' Open_Data loads the rows into a table named "DB"; on failure the form is left unfilled.
        If E_Data.Open_Data(Me, Ds, "Select * from A_Setting ", Nothing, "DB") = False Then Exit Sub
        With Ds.Tables("DB")
            If .Rows.Count = 0 Then
                ' Seeds the table with default templates and numeric defaults (Noe_Barcode 1,
                ' Len_Kala 3, User_BGN 3); if the insert fails the method stops, otherwise LOAD_
                ' re-reads so the controls come from the stored row.
                If E_Data.Sql_Command(Me, "Insert into A_Setting (Sharh_A_Faktor_1,Sharh_A_Faktor_11,Sharh_A_Faktor_12,Sharh_A_Faktor_21,Sharh_A_Faktor_22,Sharh_A_Faktor_30,Sharh_A_K_Ebtal,Sharh_A_F_Ebtal,Noe_Barcode,Len_Kala,Darsad_Mal,Darsad_Avarez,User_BGN,IS_Person,Noe_Sanad_Faktor,Code_Dore_K,Code_Dore_F) Values ('حواله بين انبار شماره @CODE@ مورخه @DATE@','فاكتور خريد شماره  @CODE@ مورخه @DATE@ @MATN@','فاكتور برگشت از خريد شماره @CODE@ مورخه @DATE@','حواله شماره @CODE@ مورخه @DATE@','حواله برگشت به انبار شماره @CODE@ مورخه @DATE@','حواله توليد شماره @CODE@ مورخه @DATE@','ابطال فاكتور خريد شماره @CODE@ مورخه @DATE@','ابطال حواله شماره @CODE@ مورخه @DATE@',1,3,0,0,3,0,0,0,0)", True, "", Nothing) = False Then Exit Sub
                GoTo LOAD_
            End If
            EditMode = True
            ' These columns are read without Null_Load; the default insert gives each of them a
            ' value.
            Sharh_A_Faktor_11.Text = .Rows(0)(Sharh_A_Faktor_11.Name)
            Sharh_A_Faktor_12.Text = .Rows(0)(Sharh_A_Faktor_12.Name)
            Sharh_A_K_Ebtal.Text = .Rows(0)(Sharh_A_K_Ebtal.Name)
            Sharh_A_Faktor_22.Text = .Rows(0)(Sharh_A_Faktor_22.Name)
            Sharh_A_Faktor_21.Text = .Rows(0)(Sharh_A_Faktor_21.Name)
            Sharh_A_F_Ebtal.Text = .Rows(0)(Sharh_A_F_Ebtal.Name)
            Sharh_A_Faktor_1.Text = .Rows(0)(Sharh_A_Faktor_1.Name)
            Sharh_A_Faktor_30.Text = .Rows(0)(Sharh_A_Faktor_30.Name)
            ' Columns read through Null_Load may be null; Sharh_A_Faktor_KH, for one, is not set
            ' by the default insert.
            Sharh_A_Faktor_KH.Text = ESH_Public.Null_Load(.Rows(0)(Sharh_A_Faktor_KH.Name))

            ' Each account picker gets its code through z_ID; Hesab and Sarfasl controls come in
            ' pairs per setting, such as Code_H_KT with Code_SF_KT.
            Z_S_Hesab.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_K"))
            Z_S_Hesab2.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_F"))
            Z_Hesab1.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_KT"))
            Z_Sarfasl1.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_SF_KT"))
            Z_Hesab2.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_FT"))
            Z_Sarfasl2.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_SF_FT"))
            Z_Hesab3.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_VZ"))
            Z_Sarfasl3.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_SF_VZ"))
            TextBox1.Text = ESH_Public.Null_Load(.Rows(0)("Darsad_Mal"))
            Z_Hesab4.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_MAL"))
            Z_Sarfasl4.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_SF_MAL"))
            Z_Hesab5.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_H_Avarez"))
            TextBox2.Text = ESH_Public.Null_Load(.Rows(0)("Darsad_Avarez"))
            Z_Sarfasl5.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_SF_Avarez"))

            ' The stored number is used directly as the combo index, so the default 1 selects the
            ' second item.
            cmbNoe.SelectedIndex = .Rows(0)("Noe_Barcode")
            cmbNoe_Sanad.SelectedIndex = .Rows(0)("Noe_Sanad_Faktor")
            txtCode.Text = .Rows(0)("Len_Kala")
            CMB_Price.SelectedIndex = ESH_Public.Null_Load(.Rows(0)("Noe_Price"))
            ' User_BGN is stored one higher than the index: a stored 3 selects index 2, and S_Data
            ' adds the 1 back.
            cmbUser.SelectedIndex = ESH_Public.Null_Load(.Rows(0)("User_BGN")) - 1
            CH_Person.Checked = ESH_Public.Null_Load(.Rows(0)("IS_Person"))
            CH_Mojodi.Checked = ESH_Public.Null_Load(.Rows(0)("Is_Mojody"))
            txtCodeK.Text = ESH_Public.Null_Load(.Rows(0)("Code_Dore_K"))
            txtCodeF.Text = ESH_Public.Null_Load(.Rows(0)("Code_Dore_F"))
        End With
        Exit Sub
ERR_:
        ' The report names the routine and the form caption.
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Returns True only after the command succeeds; a failed Sql_Command or a runtime error leaves
    ''' the default False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo ERR_
        Dim Sql As String = ""
        ' The UPDATE has no WHERE clause, so the same values go to every row of A_Setting.
        If EditMode Then
            Sql = " Update A_Setting Set "
            ' The column comes from the control's Name; text is trimmed and each single quote
            ' doubled, so ab'c is written as 'ab''c'.
            Sql = Sql & Sharh_A_Faktor_11.Name & " = '" & Sharh_A_Faktor_11.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_12.Name & " = '" & Sharh_A_Faktor_12.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_K_Ebtal.Name & " = '" & Sharh_A_K_Ebtal.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_21.Name & " = '" & Sharh_A_Faktor_21.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_22.Name & " = '" & Sharh_A_Faktor_22.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_F_Ebtal.Name & " = '" & Sharh_A_F_Ebtal.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_1.Name & " = '" & Sharh_A_Faktor_1.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_30.Name & " = '" & Sharh_A_Faktor_30.Text.Trim.Replace("'", "''") & "'"
            Sql = Sql & "," & Sharh_A_Faktor_KH.Name & " = '" & Sharh_A_Faktor_KH.Text.Trim.Replace("'", "''") & "'"

            ' Null when the picker shows no text, otherwise its z_ID as a quoted string.
            Sql = Sql & ", Code_H_K = " & IIf(Z_S_Hesab.Text = "", "Null", "'" & Z_S_Hesab.z_ID & "'")
            Sql = Sql & ", Code_H_F = " & IIf(Z_S_Hesab2.Text = "", "Null", "'" & Z_S_Hesab2.z_ID & "'")
            Sql = Sql & ", Code_H_KT = " & IIf(Z_Hesab1.Text = "", "Null", "'" & Z_Hesab1.z_ID & "'")
            ' Val turns the code into a number first, so a non-numeric code becomes 0 before
            ' Null_Save.
            Sql = Sql & ", Code_SF_KT = " & ESH_Public.Null_Save(Val(Z_Sarfasl1.z_ID))
            Sql = Sql & ", Code_H_FT = " & IIf(Z_Hesab2.Text = "", "Null", "'" & Z_Hesab2.z_ID & "'")
            Sql = Sql & ", Code_SF_FT = " & ESH_Public.Null_Save(Val(Z_Sarfasl2.z_ID))
            Sql = Sql & ", Code_H_VZ = " & IIf(Z_Hesab3.Text = "", "Null", "'" & Z_Hesab3.z_ID & "'")
            Sql = Sql & ", Code_SF_VZ = " & ESH_Public.Null_Save(Val(Z_Sarfasl3.z_ID))

            ' Val reads "9.5" as 9.5 and an empty box as 0, so a blank percentage is saved as 0.
            Sql = Sql & ", Darsad_Mal = " & Val(TextBox1.Text)
            ' Unlike the pickers above, these two decide on Null from the trimmed z_ID rather than
            ' from the visible text.
            If Z_Hesab4.z_ID.Trim = "" Then
                Sql = Sql & ", Code_H_MAL = Null"
            Else
                Sql = Sql & ", Code_H_MAL = '" & Z_Hesab4.z_ID & "'"
            End If
            Sql = Sql & ", Code_SF_MAL = " & ESH_Public.Null_Save(Val(Z_Sarfasl4.z_ID))


            Sql = Sql & ", Darsad_Avarez = " & Val(TextBox2.Text)
            If Z_Hesab5.z_ID.Trim = "" Then
                Sql = Sql & ", Code_H_Avarez = Null"
            Else
                Sql = Sql & ", Code_H_Avarez = '" & Z_Hesab5.z_ID & "'"
            End If
            Sql = Sql & ", Code_SF_Avarez = " & ESH_Public.Null_Save(Val(Z_Sarfasl5.z_ID))


            ' Combo settings are stored as their SelectedIndex, matching how L_data restores them.
            Sql = Sql & ",Noe_Barcode = " & cmbNoe.SelectedIndex
            Sql = Sql & ",Noe_Price = " & CMB_Price.SelectedIndex
            Sql = Sql & ",User_BGN = " & cmbUser.SelectedIndex + 1
            Sql = Sql & ",Len_Kala = " & Val(txtCode.Text)
            ' Check boxes are stored as 1 or 0.
            Sql = Sql & ",IS_Person = " & IIf(CH_Person.Checked, 1, 0)
            Sql = Sql & ",Is_Mojody = " & IIf(CH_Mojodi.Checked, 1, 0)

            Sql = Sql & ",Noe_Sanad_Faktor = " & cmbNoe_Sanad.SelectedIndex
            ' Z_Val is placed into the SQL without quotes.
            Sql = Sql & ",Code_Dore_K = " & txtCodeK.Z_Val
            Sql = Sql & ",Code_Dore_F= " & txtCodeF.Z_Val
        End If
        If E_Data.Sql_Command(Me, Sql, True, "", Nothing) = False Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True

' Reached only through an error, because Return True comes first; the function then returns False.
ERR_:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    ''' <summary>
    ''' One handler serves key events from text boxes, a combo and the pickers' Z_KeyLost events,
    ''' and tells them apart by the late-bound sender Name.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    Sharh_A_Faktor_1.KeyPress, Sharh_A_Faktor_11.KeyPress, Sharh_A_Faktor_12.KeyPress, Sharh_A_Faktor_21.KeyPress, Sharh_A_Faktor_22.KeyPress, Sharh_A_Faktor_30.KeyPress, Sharh_A_Faktor_30.KeyPress, Sharh_A_K_Ebtal.KeyPress, Sharh_A_F_Ebtal.KeyPress, _
            txtCode.KeyPress, cmbNoe.KeyPress, _
    Z_Hesab1.Z_KeyLost, Z_Hesab2.Z_KeyLost, Z_Hesab3.Z_KeyLost, Z_Hesab4.Z_KeyLost, Z_Hesab5.Z_KeyLost, Z_Sarfasl5.Z_KeyLost, _
    Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, Z_Sarfasl3.Z_KeyLost, Z_Sarfasl4.Z_KeyLost, _
    Z_S_Hesab.Z_KeyLost, Z_S_Hesab2.Z_KeyLost
        '----- منع ورود کلیه حروف بجز اعداد
        If sender.Name = txtCode.Name Then MouseKeybord.MDL_Num_Adad(e, "")
        ' Enter moves focus along a fixed chain: the templates, the barcode type, the item code,
        ' then the account pickers, ending at the save button.
        If e.KeyChar = Chr(Keys.Enter) Then

            Select Case sender.Name
                Case Sharh_A_Faktor_11.Name
                    Sharh_A_Faktor_12.Focus()
                Case Sharh_A_Faktor_12.Name
                    Sharh_A_K_Ebtal.Focus()
                Case Sharh_A_K_Ebtal.Name
                    ' The tab is switched first because a control on a hidden tab page cannot take
                    ' focus.
                    TabControl1.SelectedTab = TabPage2
                    Sharh_A_Faktor_21.Focus()
                Case Sharh_A_Faktor_21.Name
                    Sharh_A_Faktor_22.Focus()
                Case Sharh_A_Faktor_22.Name
                    Sharh_A_F_Ebtal.Focus()
                Case Sharh_A_F_Ebtal.Name
                    TabControl1.SelectedTab = TabPage3
                    Sharh_A_Faktor_1.Focus()
                Case Sharh_A_Faktor_1.Name
                    Sharh_A_Faktor_30.Focus()
                Case Sharh_A_Faktor_30.Name
                    cmbNoe.Focus()
                Case cmbNoe.Name
                    txtCode.Focus()
                Case txtCode.Name
                    Z_S_Hesab.Focus()
                Case Z_S_Hesab.Name
                    Z_S_Hesab2.Focus()
                Case Z_S_Hesab2.Name
                    Z_Hesab1.Focus()
                Case Z_Hesab1.Name
                    Z_Sarfasl1.Focus()
                Case Z_Sarfasl1.Name
                    Z_Hesab2.Focus()
                Case Z_Hesab2.Name
                    Z_Sarfasl2.Focus()
                Case Z_Sarfasl2.Name
                    Z_Hesab4.Focus()
                Case Z_Hesab4.Name
                    Z_Sarfasl4.Focus()
                Case Z_Sarfasl4.Name
                    Z_Hesab5.Focus()
                Case Z_Hesab5.Name
                    Z_Sarfasl5.Focus()
                Case Z_Sarfasl5.Name
                    Z_Hesab3.Focus()
                Case Z_Hesab3.Name
                    Z_Sarfasl3.Focus()
                Case Z_Sarfasl3.Name
                    ' Fields outside this Select, such as Sharh_A_Faktor_KH, TextBox1 and
                    ' TextBox2, are never reached by Enter.
                    CmdSave.Focus()
            End Select

        End If
    End Sub

    Private Sub Sharh_A_Faktor_KH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Sharh_A_Faktor_KH.KeyDown
        ' In VB "=" binds tighter than And, so this is Control And (KeyCode = F11): only Ctrl+F11
        ' in this box calls MDL_A_Sanad_ALL with this form.
        If e.Control And e.KeyCode = Keys.F11 Then
            Call MDL_A_Sanad_ALL(Me)
        End If
    End Sub
End Class
