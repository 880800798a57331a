''' <summary>
''' A dialog that inserts or updates one row in the table named by TableName, with TableCode as its
''' key. Both must be set before the form loads. A positive TableCode loads that row into the
''' controls and switches saving to an update; otherwise saving inserts. CmdSave_Click validates the
''' inputs, then S_Data builds the SQL by concatenating Val-converted values and sets DialogResult
''' to Yes on success. CheckBox1 enables txtName, and Enter moves focus txtCode, Z_S_Vahed,
''' CheckBox1, then txtName or CmdSave.
''' </summary>
Public Class Frm_A_T_Vahed_N
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data when the row exists, and it makes S_Data choose Update over Insert.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then L_data()
        ' Called directly because CheckedChanged does not fire when loading leaves Checked
        ' unchanged, so txtName's enabled state would otherwise not match.
        CheckBox1_CheckedChanged(CheckBox1, Nothing)
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Val(txtCode.Text) = 0 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        ElseIf Z_S_Vahed.Text = Nothing Then
            E_Error.EmptyError(Z_S_Vahed, Z_S_Vahed.z_Caption, "")
            Exit Sub
        ElseIf txtName.Enabled And Val(txtName.Text) = 0 Then
            E_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        End If
        Call S_Data()
        txtCode.Focus()
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, _
                            "Select Num_KVH,Code_VH,Zarib,Tolerans from " & TableName & " Where ID_KVH = " & TableCode, _
                            Nothing, "DB") = False Then Exit Sub
        With DS.Tables("DB")
            If .Rows.Count = 0 Then
                Exit Sub
            End If
            EditMode = True
            txtCode.Text = .Rows(0).Item(0).ToString
            Z_S_Vahed.z_ID = .Rows(0).Item(1)
            ' The Zarib column is assigned to Checked, so its value must convert to Boolean.
            CheckBox1.Checked = .Rows(0).Item(2)
            txtName.Text = .Rows(0).Item(3).ToString
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" + Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        If EditMode Then
            SQL = " Update " & TableName & " Set "
            SQL &= " Num_KVH = " & Val(txtCode.Text)
            SQL &= ",Tolerans = " & Val(txtName.Text)
            SQL &= ",Code_VH = " & Val(Z_S_Vahed.z_ID)
            SQL &= ",Zarib= " & Val(CheckBox1.Checked)
            SQL &= ",BGN =  1"
            SQL &= " Where ID_KVH =" & TableCode
        Else
            SQL = "Insert into " & TableName & " (Num_KVH,Code_VH,Zarib,Tolerans,BGN) values("
            SQL &= Val(txtCode.Text)
            SQL &= ", " & Val(Z_S_Vahed.z_ID)
            SQL &= ", " & Val(CheckBox1.Checked)
            SQL &= "," & Val(txtName.Text)
            SQL &= ",1)"
        End If
        ' On failure the function returns False and leaves DialogResult unchanged, so the dialog
        ' stays open.
        If E_Data.Sql_Command(Me, SQL, True, "", Nothing) = False Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" + Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtCode.KeyPress _
                                   , CheckBox1.KeyPress, Z_S_Vahed.Z_KeyLost
        ' Only the two text boxes get the numeric key filter. The checkbox and Z_S_Vahed fall
        ' through to the Enter handling.
        Select Case sender.name
            Case txtCode.Name, txtName.Name
                MouseKeybord.MDL_Num_Adad(e, ".")
        End Select
        If Not e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Exit Sub
        End If
        Select Case sender.name
            Case txtCode.Name
                Z_S_Vahed.Focus()
            Case Z_S_Vahed.Name
                CheckBox1.Focus()
            Case CheckBox1.Name
                ' An unchecked box disables txtName, so focus skips straight to CmdSave.
                If CheckBox1.Checked Then
                    txtName.Focus()
                Else
                    CmdSave.Focus()
                End If
            Case txtName.Name
                CmdSave.Focus()
        End Select
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        txtName.Enabled = CheckBox1.Checked
    End Sub
End Class
