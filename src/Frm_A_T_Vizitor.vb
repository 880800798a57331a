' Edits one row of table A_T_Vizitor, or prepares a new one, keyed by TableCode. On load, a
' positive TableCode makes L_data read that row and turn on EditMode; otherwise txtCode is filled
' from E_Data.Max_Data. CmdSave_Click checks the fields in order and stops at the first failure,
' then S_Data runs an UPDATE or an INSERT depending on EditMode. Enter moves focus through the
' fields and switches tabs between the two control groups.
Imports ESH.Public
Imports ESH.Tools
Imports ESH.Error
Imports Sarresid.MouseKeybord

Public Class Frm_A_T_Vizitor

    ''' <summary>
    ''' Key of the row being edited; S_Data's Where clause uses it even if txtCode was changed.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only when L_data finds a row, so a TableCode with no matching row still saves as an
    ''' insert.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = E_Data.Max_Data(Me, "A_T_Vizitor", "Code_AV", 1)
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' The method is Public, so this guard stops direct calls from saving while the button is
        ' hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        ' Val gives 0 for empty or non-numeric text, so both fail here.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        End If
        ' Before reporting, the tab holding the empty control is selected so that the control is
        ' visible when it gets focus.
        If Z_Hesab1.Text = Nothing Then
            TBC.SelectedTab = TabPage1
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        End If
        If Z_Hesab2.Text = Nothing Then
            TBC.SelectedTab = TabPage2
            E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
            Exit Sub
        End If
        If Not Z_Sarfasl1.IS_Sarfasl_Ejbar(True) Then Exit Sub

        If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub

        S_Data()
        txtCode.Focus()

    End Sub

    Public Sub L_data()
        On Error GoTo L0

        Dim DS As New DataSet
        Dim rowc As Integer
        If Not E_Data.Open_Data(Me, DS, "Select * from A_T_Vizitor Where Code_AV = " & TableCode, , "DB") Then Exit Sub
        Dim DT As DataTable
        DT = DS.Tables("DB")
        rowc = DT.Rows.Count
        If rowc = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' Columns are read by position 0 to 5, so the table's column order must match this
        ' sequence and the INSERT values.
        txtCode.Text = DT.Rows(0)(0).ToString
        txtName.Text = DT.Rows(0)(1).ToString
        Z_Hesab1.z_ID = DT.Rows(0)(2).ToString
        Z_Sarfasl1.z_ID = ESH_Public.Null_Load(DT.Rows(0)(3))
        Z_Hesab2.z_ID = DT.Rows(0)(4).ToString
        Z_Sarfasl2.z_ID = ESH_Public.Null_Load(DT.Rows(0)(5))
        DT = Nothing
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        If EditMode Then
            SQL = " Update A_T_Vizitor Set "
            SQL = SQL & "Code_AV = " & Val(txtCode.Text)
            ' Doubling single quotes keeps a name like O'Neil inside the SQL literal.
            SQL &= ",Name_AV = '" & Replace(txtName.Text.Trim, "'", "''") & "'"
            SQL &= ",Code_H_B =  '" & Replace(Z_Hesab1.z_ID, "'", "''") & "'"
            SQL &= ",Code_SF_B =  " & ESH_Public.Null_Save(Z_Sarfasl1.z_ID)
            SQL &= ",Code_H_S =  '" & Replace(Z_Hesab2.z_ID, "'", "''") & "'"
            SQL &= ",Code_SF_S =  " & ESH_Public.Null_Save(Z_Sarfasl2.z_ID)
            ' BGN is written as 1 on both update and insert.
            SQL &= ",BGN =  1"
            SQL &= " Where Code_AV =" & TableCode
        Else
            ' No column list, so the seven values must follow the table's column order exactly.
            SQL = "Insert into A_T_Vizitor values("
            SQL &= Val(txtCode.Text) & ",'" & Replace(txtName.Text.Trim, "'", "''") & "' "
            SQL &= ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "'," & ESH_Public.Null_Save(Z_Sarfasl1.z_ID)
            SQL &= ",'" & Replace(Z_Hesab2.z_ID, "'", "''") & "'," & ESH_Public.Null_Save(Z_Sarfasl2.z_ID)
            SQL &= ",1)"
        End If
        ' On failure the function returns its default False and DialogResult stays unset, so the
        ' form stays open.
        If Not E_Data.Sql_Command(Me, SQL) Then Exit Function

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' Reached only through On Error, because the success path returns first.
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtCode.KeyPress, Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, Z_Hesab1.Z_KeyLost, Z_Hesab2.Z_KeyLost
        Select Case sender.Name
            Case txtCode.Name
                MDL_Num_Adad(e, "")
        End Select
        ' Enter order is code, name, Z_Hesab1, Z_Sarfasl1, then tab 2 with Z_Hesab2, Z_Sarfasl2,
        ' and finally the save button.
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name : txtName.Focus()
            Case txtName.Name : Z_Hesab1.Focus()
            Case Z_Hesab1.Name : Z_Sarfasl1.Focus()
            Case Z_Hesab2.Name : Z_Sarfasl2.Focus()
            Case Z_Sarfasl1.Name : TBC.SelectedTab = TabPage2 : Z_Hesab2.Focus()
            Case Z_Sarfasl2.Name : CmdSave.Focus()

        End Select
    End Sub

End Class
