''' <summary>
''' A dialog for adding or editing one KH_T_DTL row, keyed by Code_KHS. The caller sets TableCode
''' before showing it. If TableCode is positive, Load reads that row and switches to update mode;
''' otherwise it fills in a code from E_Data.Max_Data. Save checks the required fields, builds an
''' UPDATE or INSERT statement, runs it, and on success sets DialogResult to Yes. Pressing Enter
''' moves focus through the fields in order and ends on the Save button.
''' </summary>
Public Class Frm_KH_T_Dtl

#Region "Variables"
    ''' <summary>
    ''' Key of the row to edit; zero or below means a new row.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Becomes True only when L_data finds the row, and it makes S_Data choose UPDATE over INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
#End Region
#Region "Propertys..."
 
#End Region
#Region "Panel_Body..."
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
#End Region

#Region "Form_Frm..."
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If TableCode > 0 Then
            L_data()

        Else
            txtCode.Text = E_Data.Max_Data(Me, "KH_T_DTL", "Code_KHS", 1)
        End If

    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Stops Save from doing anything when the button is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub

        ' Val gives 0 for non-numeric text, so "abc" fails this check the same way an empty box
        ' does.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        ElseIf txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        ElseIf Z_S_Vahed.Text = "" Then
            E_Error.EmptyError(Z_S_Vahed, Z_S_Vahed.z_Caption, "")
            Exit Sub
        ElseIf Z_Hesab1.Text = "" Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        End If
        S_Data()
        txtCode.Focus()
    End Sub

    Public Sub L_data()
        On Error GoTo Err_Handle
        Dim Ds_temp As New DataSet
        If Not E_Data.Open_Data(Me, Ds_temp, "Select * from KH_T_DTL Where Code_KHS = " & TableCode, Nothing, "DB") Then Exit Sub

        Dim Dt_temp As DataTable = Ds_temp.Tables("DB")

        ' With no row found, EditMode stays False, so saving inserts a new row even though
        ' TableCode is positive.
        If Dt_temp.Rows.Count = 0 Then Exit Sub

        EditMode = True
        txtCode.Text = Dt_temp.Rows(0).Item(0).ToString
        txtName.Text = Dt_temp.Rows(0).Item(1).ToString
        Z_S_Vahed.z_ID = Dt_temp.Rows(0).Item(2).ToString
        Z_Hesab1.z_ID = Dt_temp.Rows(0).Item(3).ToString
        ' The fifth column goes through Null_Load, while the other columns are read with ToString.
        Z_Sarfasl1.z_ID = RALVELIN_Public.Null_Load(Dt_temp.Rows(0).Item(4))
        Dt_temp = Nothing

        Exit Sub
Err_Handle:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo Err_Handle

        Dim sqlstr As String = ""

        If EditMode = True Then
            sqlstr = " Update KH_T_DTL Set "
            sqlstr &= "Code_KHS = " & Val(txtCode.Text) & ""
            sqlstr &= ",Name_KHS = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            sqlstr &= ",Code_VH = " & Val(Z_S_Vahed.z_ID) & ""
            sqlstr &= ",Code_H = '" & Z_Hesab1.z_ID.Replace("'", "''") & "'"
            sqlstr &= ",Code_SF =  " & RALVELIN_Public.Null_Save(Z_Sarfasl1.z_ID)
            sqlstr &= ",BGN =  1"
            ' The WHERE clause uses the original TableCode, so the key can change; for example,
            ' editing row 5 with 7 typed in moves the row to key 7.
            sqlstr &= " Where " & "Code_KHS =" & TableCode
        Else
            ' The values must follow the table's column order: code, name, Z_S_Vahed id, Z_Hesab1
            ' id, Z_Sarfasl1 id, then BGN = 1.
            sqlstr = "Insert into KH_T_DTL values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "'," & Val(Z_S_Vahed.z_ID)
            sqlstr &= ",'" & Z_Hesab1.z_ID.Replace("'", "''") & "'," & RALVELIN_Public.Null_Save(Z_Sarfasl1.z_ID)
            sqlstr &= ",1)"
        End If

        ' If the command fails, the function returns False and DialogResult stays unchanged.
        If Not E_Data.Sql_Command(Me, sqlstr, True, "", Nothing) Then Exit Function

        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True

        Exit Function
Err_Handle:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    ''' <summary>
    ''' Handles KeyPress from the text boxes and Z_KeyLost from the Z_ controls.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, Z_S_Vahed.Z_KeyLost, Z_Sarfasl1.Z_KeyLost, Z_Hesab1.Z_KeyLost
        Select Case sender.Name
            Case txtCode.Name
                ' Only the code box passes its keys through MDL_Num_Adad.
                MDL_Num_Adad(e, "")

        End Select

        If e.KeyChar.Equals(Microsoft.VisualBasic.ChrW(Keys.Enter)) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtName.Focus()
                Case txtName.Name
                    Z_S_Vahed.Focus()
                Case Z_S_Vahed.Name
                    Z_Hesab1.Focus()
                Case Z_Hesab1.Name
                    Z_Sarfasl1.Focus()
                Case Z_Sarfasl1.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
#End Region

#Region "object_Frm..."

#End Region

End Class
