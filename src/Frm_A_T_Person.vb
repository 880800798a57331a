''' <summary>
''' Edits one A_T_Person row. If the caller sets TableCode above zero before loading, L_data reads
''' that row into the controls and sets EditMode. Otherwise the form opens blank with a code already
''' filled in, and saving inserts a new row. CmdSave_Click checks the fields in a fixed order, then
''' S_Data builds and runs an Update or Insert, logs it and sets DialogResult to Yes. Each of the
''' two checkboxes controls one pair of lookup controls: CheckedChanged enables or disables the
''' pair, and saving writes Null for the pair of an unchecked box.
''' </summary>
Public Class Frm_A_T_Person
    ''' <summary>
    ''' Only L_data sets this, and only after it finds the row. While it stays False, S_Data inserts
    ''' instead of updating.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' The caller sets this before the form loads, and a value of zero or below means a new record.
    ''' S_Data also uses it as the Update key, so the row can be renumbered.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
#Region "------------------------------------------ Form Loading And Closing"
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MDL_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()
        InitializeComponent()
        ' This must follow InitializeComponent, because Z_SH_Shobe does not exist before that.
        Shobe_Load(Me.Z_SH_Shobe)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new record, the code box is filled from E_Data.Max_Data over Code_AP. The user
            ' can still change it before saving.
            txtCode.Text = E_Data.Max_Data(Me, "A_T_Person", "Code_AP", 1)
        End If
    End Sub
#End Region
#Region "------------------------------------------ Form Button"
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The method is Public, so this guard stops direct callers from saving through a hidden or
        ' disabled button.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' Val returns 0 for empty or non-numeric text, so "abc" fails this check just as "" does.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        End If
        ' At least one of the two pairs must be chosen, and each checked pair must then pass its
        ' own checks.
        If CheckBox1.Checked = False And CheckBox2.Checked = False Then
            E_Error.EmptyError(CheckBox1, CheckBox1.Text, "")
            Exit Sub
        End If
        If CheckBox1.Checked Then
            If Z_Hesab1.Text = Nothing Then
                E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
                Exit Sub
            End If
            ' If IS_Sarfasl_Ejbar(True) returns False, the save stops here without any further
            ' message.
            If Z_Sarfasl1.IS_Sarfasl_Ejbar(True) = False Then
                Exit Sub
            End If
        End If
        If CheckBox2.Checked Then
            If Z_Hesab2.Text = Nothing Then
                E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
                Exit Sub
            End If
            If Z_Sarfasl2.IS_Sarfasl_Ejbar(True) = False Then
                Exit Sub
            End If
        End If
        If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
        ' The result of S_Data is ignored, so focus returns to the code box whether or not the
        ' save succeeded.
        S_Data()
        txtCode.Focus()
    End Sub
#End Region
#Region "------------------------------------------ Grid And Find"
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        ' If the open fails, the form keeps its defaults and EditMode stays False, so a later save
        ' would insert.
        If E_Data.Open_Data(Me, DS, "Select * from A_T_Person Where Code_AP = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim DT As DataTable = DS.Tables("DB")
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If

        EditMode = True
        ' Columns 0 to 5 are read by position, so this depends on the table's column order.
        ' Code_User and Code_Shobe are read by name.
        txtCode.Text = DT.Rows(0)(0).ToString
        txtName.Text = DT.Rows(0)(1).ToString
        Z_Hesab1.z_ID = ESH_Public.Null_Load(DT.Rows(0)(2))
        Z_Sarfasl1.z_ID = ESH_Public.Null_Load(DT.Rows(0)(3))
        Z_Hesab2.z_ID = ESH_Public.Null_Load(DT.Rows(0)(4))
        Z_Sarfasl2.z_ID = ESH_Public.Null_Load(DT.Rows(0)(5))

        ' Setting a checkbox here fires its CheckedChanged handler. For example, a z_ID of "0" or
        ' empty leaves the box unchecked and the pair disabled.
        If Val(Z_Hesab1.z_ID) > 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If Val(Z_Hesab2.z_ID) > 0 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        User_Info1.Z_Load(DT.Rows(0)("Code_User"))
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(DT.Rows(0)("Code_Shobe"))
        DT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Text, True, "")
    End Sub
#End Region
#Region "------------------------------------------ Sql Save"
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL_1 As String = ""
        If EditMode Then
            SQL_1 = " Update A_T_Person Set "
            ' Code_AP takes the typed value, while Where uses TableCode. For example, a row loaded
            ' as 5 and saved with 7 typed becomes row 7.
            SQL_1 &= "Code_AP = " & Val(txtCode.Text)
            SQL_1 &= ",Name_AP = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            ' In Visual Basic, IIf always evaluates both of its branches, so z_ID.Replace runs
            ' even when the box is unchecked. When the box is unchecked, both columns are written
            ' as Null.
            SQL_1 &= ",Code_H_K = " & IIf(CheckBox1.Checked, "'" & Z_Hesab1.z_ID.Replace("'", "''") & "',Code_SF_K=" & ESH_Public.Null_Save(Z_Sarfasl1.z_ID), "Null,Code_SF_K=Null")
            SQL_1 &= ",Code_H_F = " & IIf(CheckBox2.Checked, "'" & Z_Hesab2.z_ID.Replace("'", "''") & "',Code_SF_F=" & ESH_Public.Null_Save(Z_Sarfasl2.z_ID), "Null,Code_SF_F=Null")
            SQL_1 &= ",BGN =  1"
            SQL_1 &= ",Code_User = " & ESH_User.z_User.Code_User
            SQL_1 &= ",Code_Shobe = " & Z_SH_Shobe.Null_String()
            SQL_1 &= " Where Code_AP =" & TableCode
        Else
            ' The values are appended in the same order as the column list: code, name, the first
            ' pair, the second pair, BGN, user, then Shobe.
            SQL_1 = "Insert into A_T_Person(Code_AP,Name_AP,Code_H_K,Code_SF_K,Code_H_F,Code_SF_F,BGN,Code_User,Code_Shobe) values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQL_1 &= "," & IIf(CheckBox1.Checked, "'" & Z_Hesab1.z_ID.Replace("'", "''") & "'," & ESH_Public.Null_Save(Z_Sarfasl1.z_ID), "Null,Null")
            SQL_1 &= "," & IIf(CheckBox2.Checked, "'" & Z_Hesab2.z_ID.Replace("'", "''") & "'," & ESH_Public.Null_Save(Z_Sarfasl2.z_ID), "Null,Null")
            SQL_1 &= ",1," & ESH_User.z_User.Code_User
            SQL_1 &= "," & Z_SH_Shobe.Null_String()
            SQL_1 &= ")"
        End If
        ' On failure, Nothing converts to False. The function returns without logging and leaves
        ' DialogResult unchanged.
        If E_Data.Sql_Command(Me, SQL_1, True, "", Nothing) = False Then Return Nothing
        ' Add_Data is logged for both inserts and updates.
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Add_Data, txtCode.Text, Me.Text & " " & txtName.Text)
        DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        ' After the error box is shown, the function falls through and returns the Boolean
        ' default, False.
        E_Error.Error_Box(Err, Me, "S_Data_" & Text, True, "")
    End Function
#End Region
#Region "------------------------------------------ Textbox Change focas"
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, Z_Hesab1.Z_KeyLost, Z_Hesab2.Z_KeyLost, Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, CheckBox1.KeyPress, CheckBox2.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                ' Only txtCode passes its keys through MDL_Num_Adad.
                MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along the field order. A checkbox that is unchecked jumps past its
        ' pair.
        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtName.Focus()
                Case txtName.Name
                    CheckBox1.Focus()
                Case CheckBox1.Name
                    If CheckBox1.Checked Then
                        Z_Hesab1.Focus()
                    Else
                        CheckBox2.Focus()
                    End If
                Case Z_Hesab1.Name
                    Z_Sarfasl1.Focus()
                Case Z_Sarfasl1.Name
                    CheckBox2.Focus()
                Case CheckBox2.Name
                    If CheckBox2.Checked Then
                        Z_Hesab2.Focus()
                    Else
                        CmdSave.Focus()
                    End If
                Case Z_Hesab2.Name
                    Z_Sarfasl2.Focus()
                Case Z_Sarfasl2.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The sender is the checkbox that raised the event, and its Checked value is read
        ' late-bound.
        Z_Hesab1.Enabled = sender.Checked
        Z_Sarfasl1.Enabled = sender.Checked
        GroupBox2.Enabled = sender.Checked
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Z_Hesab2.Enabled = sender.Checked
        Z_Sarfasl2.Enabled = sender.Checked
        GroupBox3.Enabled = sender.Checked
    End Sub
#End Region
End Class
