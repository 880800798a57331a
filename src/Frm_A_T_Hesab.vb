' Creates or edits one row of table A_T_Hesab, which holds a code, a name, a type index and seven
' account/sub-account pairs picked through the Z_Hesab and Z_Sarfasl controls. On load, a positive
' TableCode makes L_data fill the controls from that row and set EditMode; otherwise the form
' proposes a new code. Saving validates fields in a fixed order, then S_Data builds an UPDATE or a
' positional INSERT by string concatenation and runs it through E_Data.Sql_Command. Pressing Enter
' moves focus along a fixed chain across both tab controls, ending at the save button.
Imports ESH.Data
Imports ESH.Error
Imports ESH.Public
Public Class Frm_A_T_Hesab
    ''' <summary>
    ''' Set by the caller before the form loads; a value above zero selects the row to edit and is
    ''' also the WHERE key of the UPDATE.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String

    ''' <summary>
    ''' Only L_data sets this, and only once a row is found, so a TableCode with no matching row
    ''' still saves as an INSERT.
    ''' </summary>
    Dim EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first type is chosen before branching, so new records default to index 0 and L_data
        ' can overwrite it.
        cmbNoe.SelectedIndex = 0
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = E_Data.Max_Data(Me, "A_T_Hesab", "Code_AT", 1)
        End If
    End Sub
    ' Save Button 
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Returns without saving when the button is hidden or disabled, so a direct call to this
        ' Public handler follows the button's state.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        ' Val gives 0 for non-numeric text, so "abc" or "0" both fail here; the checks run in
        ' order and only the first failing field is reported.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
        ElseIf txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")
        ElseIf cmbNoe.SelectedIndex = -1 Then
            E_Error.EmptyError(cmbNoe, Label1.Text, "")
        ElseIf Z_Hesab1.Text = Nothing Then
            TBC.SelectedTab = TabPage1
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
        ElseIf Z_Hesab2.Text = Nothing Then
            TBC.SelectedTab = TabPage2
            E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
        ElseIf Z_Hesab3.Text = Nothing Then
            TBC.SelectedTab = TabPage3
            E_Error.EmptyError(Z_Hesab3, Z_Hesab3.z_Caption, "")
        ElseIf Z_Hesab6.Text = Nothing Then
            TBC2.SelectedTab = TabPage6
            E_Error.EmptyError(Z_Hesab6, Z_Hesab6.z_Caption, "")
        ElseIf Z_Hesab7.Text = Nothing Then
            TBC2.SelectedTab = TabPage7
            E_Error.EmptyError(Z_Hesab7, Z_Hesab7.z_Caption, "")
        Else
            ' Each listed sub-account control must pass IS_Sarfasl_Ejbar(True); the first False
            ' stops the save with nothing written. Slots 4 and 5 are not checked.
            If Not Z_Sarfasl1.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl3.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl6.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl7.IS_Sarfasl_Ejbar(True) Then Exit Sub
            ' The result of S_Data is ignored; focus returns to the code field whether or not the
            ' save succeeded.
            S_Data()
            txtCode.Focus()
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo err
        Dim tmp_db As New DataSet
        If Not E_Data.Open_Data(Me, tmp_db, "Select * from A_T_Hesab Where Code_AT = " & TableCode, Nothing,
                                "DB") Then Exit Sub
        Dim db As DataTable = tmp_db.Tables("DB")
        ' With no row, nothing is loaded and EditMode stays False.
        If db.Rows.Count = 0 Then Exit Sub

        EditMode = True
        ' Columns 0 to 12 are read by position, so the table must keep the order code, name, type,
        ' then account and sub-account for slots 1 to 5. Slots 6 and 7 are read by name.
        txtCode.Text = db.Rows(0).Item(0).ToString
        txtName.Text = db.Rows(0).Item(1).ToString
        ' The stored type is the combo index itself, the same value S_Data writes from
        ' SelectedIndex.
        cmbNoe.SelectedIndex = db.Rows(0).Item(2)

        Z_Hesab1.z_ID = db.Rows(0).Item(3).ToString
        Z_Sarfasl1.z_ID = ESH_Public.Null_Load(db.Rows(0).Item(4))


        Z_Hesab2.z_ID = db.Rows(0).Item(5).ToString
        Z_Sarfasl2.z_ID = ESH_Public.Null_Load(db.Rows(0).Item(6))


        Z_Hesab3.z_ID = db.Rows(0).Item(7).ToString
        Z_Sarfasl3.z_ID = ESH_Public.Null_Load(db.Rows(0).Item(8))


        Z_Hesab4.z_ID = db.Rows(0).Item(9).ToString
        Z_Sarfasl4.z_ID = ESH_Public.Null_Load(db.Rows(0).Item(10))


        Z_Hesab5.z_ID = db.Rows(0).Item(11).ToString
        Z_Sarfasl5.z_ID = ESH_Public.Null_Load(db.Rows(0).Item(12))


        Z_Hesab6.z_ID = db.Rows(0).Item("Code_H_BK").ToString
        Z_Sarfasl6.z_ID = ESH_Public.Null_Load(db.Rows(0).Item("Code_SF_BK"))


        Z_Hesab7.z_ID = db.Rows(0).Item("Code_H_BF").ToString
        Z_Sarfasl7.z_ID = ESH_Public.Null_Load(db.Rows(0).Item("Code_SF_BF"))


        db = Nothing
        Exit Sub
' Any error shows E_Error.Error_Box and leaves the form partly filled.
err: : E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo err

        Dim StrSQlUpdate As String = ""
        ' The UPDATE rewrites every column, including Code_AT from txtCode, so the code can
        ' change, while the WHERE still uses the original TableCode.
        If EditMode Then
            StrSQlUpdate = " Update A_T_Hesab Set "
            StrSQlUpdate = StrSQlUpdate & "Code_AT = " & Val(txtCode.Text)
            ' The name is trimmed and its quotes doubled, so a'b is stored through the literal
            ' 'a''b'.
            StrSQlUpdate = StrSQlUpdate & ",NAme_AT = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            StrSQlUpdate = StrSQlUpdate & ",Noe_AT = " & Val(cmbNoe.SelectedIndex)

            StrSQlUpdate = StrSQlUpdate & ",Code_H_MJ =  '" & SqlText(Z_Hesab1.z_ID) & "'"
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_MJ =  " & ESH_Public.Null_Save(Z_Sarfasl1.z_ID)

            StrSQlUpdate = StrSQlUpdate & ",Code_H_F =  '" & SqlText(Z_Hesab2.z_ID) & "'"
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_F =  " & ESH_Public.Null_Save(Z_Sarfasl2.z_ID)

            StrSQlUpdate = StrSQlUpdate & ",Code_H_Baha =  '" & SqlText(Z_Hesab3.z_ID) & "'"
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_Baha = " & ESH_Public.Null_Save(Z_Sarfasl3.z_ID)

            ' The optional slot tests the control's Text rather than z_ID: empty text stores Null,
            ' otherwise the quoted z_ID. IIf evaluates both branches either way.
            StrSQlUpdate = StrSQlUpdate & IIf(Z_Hesab4.Text = "", ",Code_H_EMa = Null", ",Code_H_EMa = '" & SqlText(Z_Hesab4.z_ID) & "'")
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_EMa = " & ESH_Public.Null_Save(Z_Sarfasl4.z_ID)


            StrSQlUpdate = StrSQlUpdate & IIf(Z_Hesab5.Text = "", ",Code_H_ED = Null", ",Code_H_ED = '" & SqlText(Z_Hesab5.z_ID) & "'")
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_ED = " & ESH_Public.Null_Save(Z_Sarfasl5.z_ID)

            StrSQlUpdate = StrSQlUpdate & ",Code_H_BK =  '" & SqlText(Z_Hesab6.z_ID) & "'"
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_BK =  " & ESH_Public.Null_Save(Z_Sarfasl6.z_ID)

            StrSQlUpdate = StrSQlUpdate & ",Code_H_BF =  '" & SqlText(Z_Hesab7.z_ID) & "'"
            StrSQlUpdate = StrSQlUpdate & ",Code_SF_BF =  " & ESH_Public.Null_Save(Z_Sarfasl7.z_ID)

            StrSQlUpdate = StrSQlUpdate & ",BGN =  1"
            StrSQlUpdate = StrSQlUpdate & " Where Code_AT =" & TableCode
        Else
            ' The INSERT has no column list, so values must follow the table's column order: code,
            ' name, type, pairs 1 to 5, the constant 1, then pairs 6 and 7.
            StrSQlUpdate = "Insert into A_T_Hesab values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "'," & Val(cmbNoe.SelectedIndex)
            StrSQlUpdate = StrSQlUpdate & ",'" & SqlText(Z_Hesab1.z_ID) & "'," & ESH_Public.Null_Save(Z_Sarfasl1.z_ID)
            StrSQlUpdate = StrSQlUpdate & ",'" & SqlText(Z_Hesab2.z_ID) & "'," & ESH_Public.Null_Save(Z_Sarfasl2.z_ID)
            StrSQlUpdate = StrSQlUpdate & ",'" & SqlText(Z_Hesab3.z_ID) & "'," & ESH_Public.Null_Save(Z_Sarfasl3.z_ID)

            StrSQlUpdate = StrSQlUpdate & IIf(Z_Hesab4.Text = "", ",Null", ",'" & SqlText(Z_Hesab4.z_ID) & "'") & "," & ESH_Public.Null_Save(Z_Sarfasl4.z_ID)
            StrSQlUpdate = StrSQlUpdate & IIf(Z_Hesab5.Text = "", ",Null", ",'" & SqlText(Z_Hesab5.z_ID) & "'") & "," & ESH_Public.Null_Save(Z_Sarfasl5.z_ID)


            ' This 1 sits after pair 5 because it must land in the column that the UPDATE fills as
            ' BGN.
            StrSQlUpdate = StrSQlUpdate & ",1 "
            StrSQlUpdate = StrSQlUpdate & ",'" & SqlText(Z_Hesab6.z_ID) & "'," & ESH_Public.Null_Save(Z_Sarfasl6.z_ID)
            StrSQlUpdate = StrSQlUpdate & ",'" & SqlText(Z_Hesab7.z_ID) & "'," & ESH_Public.Null_Save(Z_Sarfasl7.z_ID)
            StrSQlUpdate = StrSQlUpdate & ")"
        End If

        ' When the command fails, the function returns its default False, with no log and no
        ' DialogResult.
        If Not E_Data.Sql_Command(Me, StrSQlUpdate, True, "", Nothing) Then Exit Function

        ' The log entry is written only after the command succeeds.
        ESH_Public.User_Log(4, txtCode.Text, Me.Text & " " & txtName.Text)
        ' Setting DialogResult on a form shown with ShowDialog closes it and tells the caller that
        ' a row was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' Reached only through On Error; after the message box the function ends and returns False.
err: : E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing is passed through unchanged, and it concatenates into the SQL as an empty
        ' string.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' One handler serves the KeyPress of plain controls and the Z_KeyLost of the custom controls;
    ''' sender.Name is read late-bound to tell them apart.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, cmbNoe.KeyPress, Z_Hesab1.Z_KeyLost, Z_Hesab2.Z_KeyLost, Z_Hesab3.Z_KeyLost, Z_Hesab4.Z_KeyLost, Z_Hesab5.Z_KeyLost, Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, Z_Sarfasl3.Z_KeyLost, Z_Sarfasl4.Z_KeyLost, Z_Sarfasl5.Z_KeyLost, Z_Hesab6.Z_KeyLost, Z_Hesab7.Z_KeyLost, Z_Sarfasl6.Z_KeyLost, Z_Sarfasl7.Z_KeyLost
        Select Case sender.Name
            Case txtCode.Name
                ' Only txtCode's keys also pass through MDL_Num_Adad before the Enter check.
                MDL_Num_Adad(e, "")
        End Select
        ' Every key other than Enter stops here.
        If e.KeyChar <> ChrW(13) Then Exit Sub

        ' Each account moves to its sub-account, and each sub-account moves to the next slot's
        ' account while switching that slot's tab. Slot 5 hands over to TBC2, and slot 7's
        ' sub-account ends at the save button.
        Select Case sender.Name
            Case txtCode.Name : txtName.Focus()
            Case txtName.Name : cmbNoe.Focus()
            Case cmbNoe.Name : Z_Hesab1.Focus()
            Case Z_Hesab1.Name : Z_Sarfasl1.Focus()
            Case Z_Hesab2.Name : Z_Sarfasl2.Focus()
            Case Z_Hesab3.Name : Z_Sarfasl3.Focus()
            Case Z_Hesab4.Name : Z_Sarfasl4.Focus()
            Case Z_Sarfasl1.Name
                TBC.SelectedTab = TabPage2
                Z_Hesab2.Focus()
            Case Z_Sarfasl2.Name
                TBC.SelectedTab = TabPage3
                Z_Hesab3.Focus()
            Case Z_Sarfasl3.Name
                TBC.SelectedTab = TabPage4
                Z_Hesab4.Focus()
            Case Z_Sarfasl4.Name
                TBC.SelectedTab = TabPage5
                Z_Hesab5.Focus()
            Case Z_Hesab5.Name : Z_Sarfasl5.Focus()
            Case Z_Sarfasl5.Name
                TBC2.SelectedTab = TabPage6
                Z_Hesab6.Focus()
            Case Z_Hesab6.Name : Z_Sarfasl6.Focus()
            Case Z_Sarfasl6.Name
                TBC2.SelectedTab = TabPage7
                Z_Hesab7.Focus()
            Case Z_Hesab7.Name : Z_Sarfasl7.Focus()
            Case Z_Sarfasl7.Name : CmdSave.Focus()
        End Select
    End Sub

End Class
