''' <summary>
''' Adds or edits one row of the K_Sandogh table. On load, a positive TableCode makes L_data read
''' that row into the controls and set EditMode; otherwise TextBox1 gets a new code from
''' E_Data.Max_Data. CmdSave_Click checks the required fields tab by tab, then S_Data builds an
''' Update or Insert statement from the controls, runs it, logs the save and sets DialogResult to
''' Yes. The shared key handler moves focus on Enter through the fields and across the first three
''' tabs.
''' </summary>
Public Class Frm_K_Sandogh
    ''' <summary>
    ''' Zero or less means a new record; otherwise it is the Code_HS of the row to load, and the
    ''' Update's WHERE uses it.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
#Region " Load & Closing "
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Set only by L_data when the row exists, and chooses Update over Insert in S_Data.
    ''' </summary>
    Dim EditMode As Boolean = False

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Shobe_Load(Z_SH_Shobe)
        ' Defaults BGN to checked for new records; L_data overwrites it with the stored value.
        CHB_BGN.Checked = True
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            Call L_data()
        Else
            TextBox1.Text = E_Data.Max_Data(Me, "K_Sandogh", "Code_HS", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Both conditions are evaluated (Or does not short-circuit), and a hidden or disabled
        ' button ignores the call.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        ' Val reads leading digits only, so "abc" gives 0 and is rejected, while "12abc" passes as
        ' 12.
        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If

        ' The first three accounts are required; the tab is switched first so the control the
        ' error points at is visible.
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
        If Z_Hesab3.Text = Nothing Then
            TBC.SelectedTab = TabPage3
            E_Error.EmptyError(Z_Hesab3, Z_Hesab3.z_Caption, "")
            Exit Sub
        End If

        If Z_Sarfasl1.IS_Sarfasl_Ejbar(True) = False Then Exit Sub
        If Z_Sarfasl2.IS_Sarfasl_Ejbar(True) = False Then Exit Sub
        If Z_Sarfasl3.IS_Sarfasl_Ejbar(True) = False Then Exit Sub

        ' The fourth account is optional, and its Sarfasl is checked only when an account is
        ' entered.
        If Z_Hesab4.Text <> Nothing Then
            TBC.SelectedTab = TabPage4
            If Z_Sarfasl4.IS_Sarfasl_Ejbar(True) = False Then Exit Sub
        End If

        If Z_SH_Shobe.Check_Validate = False Then Exit Sub

        ' The result of S_Data is not checked, so focus returns to TextBox1 whether or not the
        ' save worked.
        Call S_Data()
        TextBox1.Focus()
    End Sub

    Public Sub L_data()
        On Error GoTo error_
        Dim Data_Set As New DataSet, mySqlDa As SqlClient.SqlDataAdapter = Nothing
        Dim Tbl As DataTable

        If E_Data.Open_Data(Me, Data_Set, "Select * from K_Sandogh Where Code_HS = " & TableCode, mySqlDa, "DB") = False Then Exit Sub
        Tbl = Data_Set.Tables("DB")
        ' When no row is found, EditMode stays False, so a later save inserts instead of updating.
        If Tbl.Rows.Count = 0 Then Exit Sub

        EditMode = True
        ' Columns 0 to 10 are read by position, so the table's column order must stay Code_HS,
        ' Onvan_HS, Name_HS, Min_Price, Max_Price, then account and Sarfasl pairs for SMJ, SAD and
        ' SEN.
        TextBox1.Text = Tbl.Rows(0).Item(0).ToString
        TextBox2.Text = Tbl.Rows(0).Item(1).ToString
        TextBox3.Text = Tbl.Rows(0).Item(2).ToString
        Z_Price1.z_Price = Tbl.Rows(0).Item(3).ToString
        Z_Price2.z_Price = Tbl.Rows(0).Item(4).ToString

        Z_Hesab1.z_ID = Tbl.Rows(0).Item(5).ToString
        Z_Sarfasl1.z_ID = RALVELIN_Public.Null_Load(Tbl.Rows(0).Item(6))
        Z_Hesab2.z_ID = Tbl.Rows(0).Item(7).ToString
        Z_Sarfasl2.z_ID = RALVELIN_Public.Null_Load(Tbl.Rows(0).Item(8))
        Z_Hesab3.z_ID = Tbl.Rows(0).Item(9).ToString
        Z_Sarfasl3.z_ID = RALVELIN_Public.Null_Load(Tbl.Rows(0).Item(10))

        Z_Hesab4.z_ID = Tbl.Rows(0).Item("Code_H_DG").ToString
        Z_Sarfasl4.z_ID = RALVELIN_Public.Null_Load(Tbl.Rows(0).Item("Code_SF_DG"))
        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(Tbl.Rows(0).Item("Code_Shobe"))

        ' The text is converted to Boolean, so "True" or "False" work; any other text raises an
        ' error that jumps to error_.
        CHB_BGN.Checked = Tbl.Rows(0).Item("BGN").ToString
        Exit Sub
error_:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        Dim Sql As String = ""

        If EditMode = True Then
            Sql = " Update K_Sandogh Set "
            ' Code_HS is set from TextBox1 while WHERE uses the loaded TableCode, so editing the
            ' code renumbers the row.
            Sql = Sql & "Code_HS = " & Val(TextBox1.Text)
            ' Doubling single quotes keeps text inside its SQL literal; for example, a'b is
            ' written as 'a''b'.
            Sql = Sql & ",Onvan_HS = '" & Replace(TextBox2.Text.Trim, "'", "''") & "'"
            Sql = Sql & ",Name_HS =  '" & Replace(TextBox3.Text.Trim, "'", "''") & "'"
            Sql = Sql & ",Min_Price = " & Val(Z_Price1.z_Price)
            Sql = Sql & ",Max_Price = " & Val(Z_Price2.z_Price)
            Sql = Sql & ",Code_H_SMJ =  '" & Replace(Z_Hesab1.z_ID, "'", "''") & "'"
            Sql = Sql & ",Code_SF_SMJ =  " & RALVELIN_Public.Null_Save(Z_Sarfasl1.z_ID)
            Sql = Sql & ",Code_H_SAD =  '" & Replace(Z_Hesab2.z_ID, "'", "''") & "'"
            Sql = Sql & ",Code_SF_SAD =  " & RALVELIN_Public.Null_Save(Z_Sarfasl2.z_ID)
            Sql = Sql & ",Code_H_SEN = '" & Replace(Z_Hesab3.z_ID, "'", "''") & "'"
            Sql = Sql & ",Code_SF_SEN = " & RALVELIN_Public.Null_Save(Z_Sarfasl3.z_ID)
            ' A blank fourth account writes Null to both DG columns and ignores whatever
            ' Z_Sarfasl4 holds.
            If Z_Hesab4.Text = Nothing Then
                Sql = Sql & ",Code_H_DG = Null, Code_SF_DG = Null"
            Else
                Sql = Sql & ",Code_H_DG = '" & Replace(Z_Hesab4.z_ID, "'", "''") & "'"
                Sql = Sql & ",Code_SF_DG = " & RALVELIN_Public.Null_Save(Z_Sarfasl4.z_ID)
            End If


            Sql = Sql & ",BGN = " & CHB_BGN.Check_Val
            Sql = Sql & ",Code_Shobe = " & Z_SH_Shobe.Null_String
            Sql = Sql & " Where Code_HS =" & TableCode
        Else
            ' In the column list, BGN comes before Code_H_DG and Code_SF_DG, and the values below
            ' are appended in that same order.
            Sql = "Insert into K_Sandogh (Code_HS,Onvan_HS,Name_HS,Min_Price,Max_Price,Code_H_SMJ,Code_SF_SMJ,Code_H_SAD,Code_SF_SAD,Code_H_SEN,Code_SF_SEN,BGN,Code_H_DG,Code_SF_DG,Code_Shobe) values("

            Sql = Sql & Val(TextBox1.Text)
            Sql = Sql & ",'" & Replace(TextBox2.Text.Trim, "'", "''") & "'"
            Sql = Sql & ",'" & Replace(TextBox3.Text.Trim, "'", "''") & "'"
            Sql = Sql & "," & Val(Z_Price1.z_Price)
            Sql = Sql & "," & Val(Z_Price2.z_Price)
            Sql = Sql & ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save(Z_Sarfasl1.z_ID)
            Sql = Sql & ",'" & Replace(Z_Hesab2.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save(Z_Sarfasl2.z_ID)
            Sql = Sql & ",'" & Replace(Z_Hesab3.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save(Z_Sarfasl3.z_ID)
            Sql = Sql & "," & CHB_BGN.Check_Val

            If Z_Hesab4.Text = Nothing Then
                Sql = Sql & ", Null, Null"
            Else
                Sql = Sql & ",'" & Replace(Z_Hesab4.z_ID, "'", "''") & "'," & RALVELIN_Public.Null_Save(Z_Sarfasl4.z_ID)
            End If

            Sql = Sql & "," & Z_SH_Shobe.Null_String
            Sql = Sql & ")"
        End If

        ' On failure the function returns False and DialogResult is left unchanged.
        If E_Data.Sql_Command(Me, Sql, True, "", Nothing) = False Then Exit Function

        Call RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.zl_SaveData, TextBox1.Text, Me.Text)
        ' On a form shown with ShowDialog, this closes it and tells the caller that a save
        ' happened.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
    End Function

    ''' <summary>
    ''' Serves both plain TextBox KeyPress events and the custom controls' Z_KeyLost events, all of
    ''' which pass KeyPressEventArgs.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, Z_Hesab3.Z_KeyLost, Z_Hesab2.Z_KeyLost, Z_Hesab1.Z_KeyLost, _
    Z_Sarfasl1.Z_KeyLost, Z_Sarfasl2.Z_KeyLost, Z_Sarfasl3.Z_KeyLost, TextBox2.KeyPress, TextBox3.KeyPress, Z_Price1.Z_KeyLost, Z_Price2.Z_KeyLost

        Select Case sender.Name
            Case TextBox1.Name
                ' Only TextBox1 gets the numeric key filter.
                Call MouseKeybord.MDL_Num_Adad(e, "")
        End Select

        ' Only Enter (character 13) moves focus; every other key stops here.
        If e.KeyChar <> Chr(13) Then Exit Sub

        ' The chain ends at CmdSave after Z_Sarfasl3; Z_Hesab4 and Z_Sarfasl4 are not part of it.
        Select Case sender.Name
            Case TextBox1.Name
                TextBox2.Focus()
            Case TextBox2.Name
                TextBox3.Focus()
            Case TextBox3.Name
                Z_Price1.Focus()
            Case Z_Price1.Name
                Z_Price2.Focus()
            Case Z_Price2.Name
                Z_Hesab1.Focus()
            Case Z_Hesab1.Name
                Z_Sarfasl1.Focus()
            Case Z_Hesab2.Name
                Z_Sarfasl2.Focus()
            Case Z_Hesab3.Name
                Z_Sarfasl3.Focus()
            Case Z_Sarfasl1.Name
                ' The tab is switched before Focus so the target control is on the page being
                ' shown.
                TBC.SelectedTab = TabPage2
                Z_Hesab2.Focus()
            Case Z_Sarfasl2.Name
                TBC.SelectedTab = TabPage3
                Z_Hesab3.Focus()
            Case Z_Sarfasl3.Name
                CmdSave.Focus()
        End Select
    End Sub

End Class
