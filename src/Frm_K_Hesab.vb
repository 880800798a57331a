' Edits a single row of the K_HBank table. Frm_Load either loads the row whose Code_HB equals
' TableCode or proposes a code for a new row. CmdSave_Click checks the inputs in a fixed order and
' then calls S_Data, which builds an UPDATE or INSERT statement from the controls. The EditMode
' flag, set only when L_data actually finds the row, decides which of the two statements S_Data
' writes. Pressing Enter in most fields moves focus along a fixed chain across the tab pages,
' ending at the save button.
Imports RALVELIN
Imports RALVELIN.Error
Public Class Frm_K_Hesab
    ''' <summary>
    ''' Code_HB of the row to edit, set by the caller before the form loads; a value of zero or less
    ''' makes the form start a new record.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' True only after L_data has found the row, and S_Data uses it to choose UPDATE over INSERT,
    ''' so a TableCode with no matching row still ends in an insert.
    ''' </summary>
    Dim EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
        CHB_BGN.Checked = True
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new record, TextBox1 gets its starting value from E_Data.Max_Data over the
            ' Code_HB column of K_HBank, and the user may still change it before saving.
            TextBox1.Text = E_Data.Max_Data(Me, "K_HBank", "Code_HB", 1)
        End If
    End Sub
    Public Overloads Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The method is public and can be called directly, so it first refuses to run while the
        ' save button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' Checks run in order and only the first failure is reported; Val of an empty or
        ' non-numeric code gives 0, so "abc" fails here while "12x" passes as 12.
        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
        ElseIf TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
        ElseIf TextBox3.Text = "" Then
            E_Error.EmptyError(TextBox3, Label3.Text, "")
        ElseIf Z_Select1.Text = Nothing Then
            E_Error.EmptyError(Z_Select1, Z_Select1.z_Caption, "")
        ElseIf Z_Hesab1.Text = Nothing Then
            ' Each account picker lives on its own tab page, so that page is selected first to
            ' make the control visible before the error points at it.
            TBC.SelectedTab = TabPage1
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
        ElseIf Z_Hesab2.Text = Nothing Then
            TBC.SelectedTab = TabPage2
            E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
        ElseIf Z_Hesab3.Text = Nothing Then
            TBC.SelectedTab = TabPage3
            E_Error.EmptyError(Z_Hesab3, Z_Hesab3.z_Caption, "")
        ElseIf Z_Hesab4.Text = Nothing Then
            TBC.SelectedTab = TabPage4
            E_Error.EmptyError(Z_Hesab4, Z_Hesab4.z_Caption, "")
        ElseIf Z_Hesab5.Text = Nothing Then
            TBC.SelectedTab = TabPage5
            E_Error.EmptyError(Z_Hesab5, Z_Hesab5.z_Caption, "")
        ElseIf Z_Hesab6.Text = Nothing Then
            TBC.SelectedTab = TabPage6
            E_Error.EmptyError(Z_Hesab6, Z_Hesab6.z_Caption, "")
        ElseIf Z_Hesab7.Text = Nothing Then
            TBC.SelectedTab = TabPage7
            E_Error.EmptyError(Z_Hesab7, Z_Hesab7.z_Caption, "")
        Else
            ' The seven Sarfasl checks and the branch check run only after every required field is
            ' filled, and any one returning False stops the save with nothing written.
            If Not Z_Sarfasl1.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl3.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl4.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl5.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl6.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl7.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
            S_Data()
            TextBox1.Focus()
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0

        Dim ds As New DataSet
        ' Selects by TableCode; if opening fails or no row comes back, EditMode stays False and
        ' the form keeps its defaults.
        If Not E_Data.Open_Data(Me, ds, "Select * from K_HBank Where Code_HB = " & TableCode, Nothing, "DB") Then Exit Sub
        Dim dt As DataTable = ds.Tables("DB")
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' Columns 0 to 14 are read by position, so they must keep the order Code_HB, Num_HB,
        ' Code_K_Bank, Shobe_HB, Add_HB, SMS_HB, Parametr_HB, then the MJ, AP, AD and EN
        ' account/Sarfasl pairs; later columns are read by name.
        TextBox1.Text = dt.Rows(0)(0).ToString
        TextBox2.Text = dt.Rows(0)(1).ToString
        Z_Select1.z_ID = dt.Rows(0)(2)
        TextBox3.Text = dt.Rows(0)(3).ToString
        TextBox4.Text = dt.Rows(0)(4).ToString
        TextBox5.Text = dt.Rows(0)(5).ToString
        TextBox6.Text = dt.Rows(0)(6).ToString
        Z_Hesab1.z_ID = dt.Rows(0)(7).ToString
        Z_Sarfasl1.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)(8))
        Z_Hesab2.z_ID = dt.Rows(0)(9).ToString
        Z_Sarfasl2.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)(10))
        Z_Hesab3.z_ID = dt.Rows(0)(11).ToString
        Z_Sarfasl3.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)(12))
        Z_Hesab4.z_ID = dt.Rows(0)(13).ToString
        Z_Sarfasl4.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)(14))
        Z_Hesab5.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_H_K"))
        Z_Sarfasl5.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_SF_K"))
        Z_Hesab6.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_H_PG"))
        Z_Sarfasl6.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_SF_PG"))
        Z_Hesab7.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_H_DG"))
        Z_Sarfasl7.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_SF_DG"))
        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Shobe"))
        txtCart.Text = dt.Rows(0)("SN_Cart").ToString
        txtShaba.Text = dt.Rows(0)("SN_Shaba").ToString
        ' The BGN text is turned into a Boolean by Visual Basic's implicit conversion, so text
        ' that cannot be read as a Boolean raises an error and jumps to L0.
        CHB_BGN.Checked = dt.Rows(0)("BGN").ToString
        dt = Nothing
        Exit Sub
' Any runtime error in the load lands here, and fields set before the failing line keep their new
' values.
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim comSQL As String = ""
        If EditMode Then
            comSQL = " Update K_HBank Set "
            ' Code_HB is itself updated while the WHERE clause uses the original TableCode, so
            ' changing the code renumbers the row: TableCode 5 with TextBox1 "7" turns row 5 into
            ' row 7.
            comSQL &= "Code_HB = " & Val(TextBox1.Text)
            ' Text values are trimmed and each single quote is doubled so they stay inside their
            ' SQL string literals; for example, O'Neil is written as 'O''Neil'.
            comSQL &= ",Num_HB = '" & Replace(TextBox2.Text.Trim, "'", "''") & "'"
            comSQL &= ",Code_K_Bank = " & Val(Z_Select1.z_ID)
            comSQL &= ",Shobe_HB =  '" & Replace(TextBox3.Text.Trim, "'", "''") & "'"
            comSQL &= ",Add_HB = '" & Replace(TextBox4.Text.Trim, "'", "''") & "'"
            comSQL &= ",SMS_HB =  '" & Replace(TextBox5.Text.Trim, "'", "''") & "'"
            comSQL &= ",Parametr_HB = '" & Replace(TextBox6.Text.Trim, "'", "''") & "'"
            comSQL &= ",SN_Cart =  '" & Replace(txtCart.Text.Trim, "'", "''") & "'"
            comSQL &= ",SN_Shaba =  '" & Replace(txtShaba.Text.Trim, "'", "''") & "'"
            comSQL &= ",Code_H_MJ =  '" & Replace(Z_Hesab1.z_ID, "'", "''") & "'"
            ' Sarfasl codes go through Null_Save and are written without quotes, unlike the
            ' account codes, which are always quoted strings.
            comSQL &= ",Code_SF_MJ =  " & RALVELIN_Public.Null_Save((Z_Sarfasl1.z_ID))
            comSQL &= ",Code_H_AP =  '" & Replace(Z_Hesab2.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_AP =  " & RALVELIN_Public.Null_Save((Z_Sarfasl2.z_ID))
            comSQL &= ",Code_H_AD =  '" & Replace(Z_Hesab3.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_AD = " & RALVELIN_Public.Null_Save((Z_Sarfasl3.z_ID))
            comSQL &= ",Code_H_EN = '" & Replace(Z_Hesab4.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_EN = " & RALVELIN_Public.Null_Save((Z_Sarfasl4.z_ID))
            comSQL &= ",Code_H_K = '" & Replace(Z_Hesab5.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_K = " & RALVELIN_Public.Null_Save((Z_Sarfasl5.z_ID))
            comSQL &= ",Code_H_PG = '" & Replace(Z_Hesab6.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_PG = " & RALVELIN_Public.Null_Save((Z_Sarfasl6.z_ID))
            comSQL &= ",Code_H_DG = '" & Replace(Z_Hesab7.z_ID, "'", "''") & "'"
            comSQL &= ",Code_SF_DG = " & RALVELIN_Public.Null_Save((Z_Sarfasl7.z_ID))
            comSQL &= ",Code_Shobe = " & Z_SH_Shobe.Null_String()
            comSQL &= ",BGN = " & CHB_BGN.Check_Val
            comSQL &= " Where Code_HB =" & TableCode
        Else
            ' The column list and the values list must match position by position; BGN sits
            ' between the EN pair and the K pair in both, so moving one without the other shifts
            ' every later value.
            comSQL &= "Insert into K_HBank(Code_HB,Num_HB,Code_K_Bank,Shobe_HB,Add_HB,SMS_HB,Parametr_HB,Code_H_MJ,Code_SF_MJ,Code_H_AP,Code_SF_AP"
            comSQL &= ",Code_H_AD,Code_SF_AD,Code_H_EN,Code_SF_EN,BGN,Code_H_K,Code_SF_K,Code_H_PG,Code_SF_PG,Code_H_DG,Code_SF_DG,Code_Shobe,SN_Cart,SN_Shaba) values"
            comSQL &= "(" & Val(TextBox1.Text) & ",'" & Replace(TextBox2.Text.Trim, "'", "''") & "'," & Val(Z_Select1.z_ID)
            comSQL &= ",'" & Replace(TextBox3.Text.Trim, "'", "''") & "','" & Replace(TextBox4.Text.Trim, "'", "''") & "','" & Replace(TextBox5.Text.Trim, "'", "''") & "','" & Replace(TextBox6.Text.Trim, "'", "''") & "'"
            comSQL &= ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl1.z_ID))
            comSQL &= ",'" & Replace(Z_Hesab2.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl2.z_ID))
            comSQL &= ",'" & Replace(Z_Hesab3.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl3.z_ID))
            comSQL &= ",'" & Replace(Z_Hesab4.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl4.z_ID))
            comSQL &= ", " & CHB_BGN.Check_Val
            comSQL &= ",'" & Replace(Z_Hesab5.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl5.z_ID))
            comSQL &= ",'" & Replace(Z_Hesab6.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl6.z_ID))
            comSQL &= ",'" & Replace(Z_Hesab7.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save((Z_Sarfasl7.z_ID))
            comSQL &= "," & Z_SH_Shobe.Null_String()
            comSQL &= ",'" & Replace(txtCart.Text.Trim, "'", "''") & "','" & Replace(txtShaba.Text.Trim, "'", "''") & "'"
            comSQL &= ")"
        End If

        ' If the command fails, the function leaves with its default result of False and the form
        ' stays open.
        If Not E_Data.Sql_Command(Me, comSQL, True, "", Nothing) Then
            Exit Function
        End If
        RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Edit, TextBox1.Text, Me.Text)
        ' Setting DialogResult to Yes closes a form shown as a dialog and tells the caller the row
        ' was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' Reached only through On Error, since a successful run returns above; the function then returns
' False.
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub CHB_BGN_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_BGN.CheckedChanged

    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, Z_Hesab1.Z_KeyLost, Z_Hesab2.Z_KeyLost, Z_Hesab3.Z_KeyLost, Z_Hesab4.Z_KeyLost, Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, Z_Sarfasl3.Z_KeyLost, Z_Sarfasl4.Z_KeyLost, Z_Hesab5.Z_KeyLost, Z_Sarfasl5.Z_KeyLost, Z_Select1.Z_KeyLost
        ' sender.Name is resolved at run time because sender is typed Object; every key pressed in
        ' TextBox1, TextBox2 and TextBox5 is first passed through MDL_Num_Adad.
        Select Case sender.Name
            Case TextBox1.Name, TextBox5.Name, TextBox2.Name
                MouseKeybord.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along the entry order; after the Sarfasl box of each of the first four
        ' pairs, the next tab page is selected before its account box gets focus.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case TextBox1.Name
                    TextBox2.Focus()
                Case TextBox2.Name
                    Z_Select1.Focus()
                Case Z_Select1.Name
                    TextBox3.Focus()
                Case TextBox3.Name
                    TextBox4.Focus()
                Case TextBox4.Name
                    TextBox5.Focus()
                Case TextBox5.Name
                    TextBox6.Focus()
                Case TextBox6.Name
                    Z_Hesab1.Focus()
                Case Z_Hesab1.Name
                    Z_Sarfasl1.Focus()
                Case Z_Hesab2.Name
                    Z_Sarfasl2.Focus()
                Case Z_Hesab3.Name
                    Z_Sarfasl3.Focus()
                Case Z_Hesab4.Name
                    Z_Sarfasl4.Focus()
                Case Z_Sarfasl1.Name
                    Me.TBC.SelectedTab = TabPage2
                    Z_Hesab2.Focus()
                Case Z_Sarfasl2.Name
                    Me.TBC.SelectedTab = TabPage3
                    Z_Hesab3.Focus()
                Case Z_Sarfasl3.Name
                    TBC.SelectedTab = TabPage4
                    Z_Hesab4.Focus()
                Case Z_Sarfasl4.Name
                    TBC.SelectedTab = TabPage5
                    Z_Hesab5.Focus()
                Case Z_Hesab5.Name
                    Z_Sarfasl5.Focus()
                Case Z_Sarfasl5.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
End Class
