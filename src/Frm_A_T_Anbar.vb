''' <summary>
''' Adds or edits one row of table A_T_Anbar. If the caller sets TableCode above zero before the
''' form loads, the row is read into the controls and saving runs an UPDATE on that code; otherwise
''' a new code is proposed and saving runs an INSERT. Saving checks the code, name, Z_Select1 and
''' the branch control first, then builds the SQL by joining strings. Enter moves focus through the
''' fields in a fixed order that ends at the save button. After a successful save, a user log entry
''' is written and DialogResult is set to Yes.
''' </summary>
Public Class Frm_A_T_Anbar
    Public TableCode As Long
    Public TableName As String
    Private EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbNoe.SelectedIndex = 0
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = E_Data.Max_Data(Me, "A_T_Anbar", "Code_AN", 1)
        End If
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Val(txtCode.Text) < 1 Then E_Error.EmptyError(txtCode, Label1.Text, "") : Exit Sub
        If txtName.Text = "" Then E_Error.EmptyError(txtName, Label2.Text, "") : Exit Sub
        If Z_Select1.Text = Nothing Then E_Error.EmptyError(Z_Select1, Z_Select1.z_Caption, "") : Exit Sub
        If Z_SH_Shobe.Check_Validate = False Then Exit Sub
        S_Data()
        txtCode.Focus()
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim dsAdmin As New DataSet, Temp_Data As DataTable
        If E_Data.Open_Data(Me, dsAdmin, "Select * from A_T_Anbar Where Code_AN = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Temp_Data = dsAdmin.Tables("DB")
        If Temp_Data.Rows.Count = 0 Then Exit Sub
        EditMode = True
        txtCode.Text = Temp_Data.Rows(0).Item(0).ToString
        txtName.Text = Temp_Data.Rows(0).Item(1).ToString
        Z_Select1.z_ID = Temp_Data.Rows(0).Item(2)
        cmbNoe.SelectedIndex = Temp_Data.Rows(0).Item(3)
        txtMatn.Text = Temp_Data.Rows(0).Item(4).ToString
        Z_SH_Shobe.z_ID = CStr(ESH_Public.Null_Load(Temp_Data.Rows(0).Item("Code_Shobe")))
        Temp_Data = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim Qey As String = ""
        If EditMode = True Then
            Qey = " Update A_T_Anbar Set "
            Qey &= "Code_AN = " & Val(txtCode.Text)
            Qey &= ",Name_AN = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Qey &= ",Code_A_Masol = " & Val(Z_Select1.z_ID)
            Qey &= ",Noe_Anbar = " & cmbNoe.SelectedIndex
            Qey &= ",Matn = '" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            Qey &= ",BGN = " & " 1"
            Qey &= ",Code_Shobe = " & Z_SH_Shobe.Null_String
            Qey &= " Where Code_AN =" & TableCode
        Else
            Qey = "Insert into A_T_Anbar values("
            Qey &= Val(txtCode.Text)
            Qey &= ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            Qey &= "," & Val(Z_Select1.z_ID)
            Qey &= "," & cmbNoe.SelectedIndex
            Qey &= ",'" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            Qey &= "," & "1"
            Qey &= ",''"
            Qey &= "," & Z_SH_Shobe.Null_String
            Qey &= ")"
        End If
        If E_Data.Sql_Command(Me, Qey, True, "", Nothing) = False Then Return False
        ESH_Public.User_Log(4, txtCode.Text, Me.Text & " " & txtName.Text)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtCode.KeyPress, Z_Select1.Z_KeyLost, cmbNoe.KeyPress, txtMatn.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                MDL_Num_Adad(e, "")
        End Select
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name : txtName.Focus()
            Case txtName.Name : Z_Select1.Focus()
            Case Z_Select1.Name : cmbNoe.Focus()
            Case cmbNoe.Name : txtMatn.Focus()
            Case txtMatn.Name : CmdSave.Focus()
        End Select
    End Sub
End Class
