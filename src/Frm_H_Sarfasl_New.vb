' A dialog that creates or edits one H_Sarfasl row, optionally together with its detail fields and
' branch. Frm_Load either fills the controls through L_data when TableCode is positive or proposes
' the next free code. CmdSave_Click validates the input and then calls S_Data. S_Data picks an
' UPDATE or INSERT from EditMode, runs it, logs it and resets the form through Empty. CheckBox1
' decides both whether GroupBox2's detail fields are shown and whether they are saved or blanked.
Imports ESH.Data
Imports ESH.Error
Imports ESH.Tools
Public Class Frm_H_Sarfasl_New
    Public TableCode As Long
    Public TableName As String
    Dim EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)

    End Sub
    Public Sub New()
        InitializeComponent()

        ' The branch selector goes through a local variable and is written back afterwards, so the
        ' field ends up holding whatever aObjFname refers to after Shobe_Load.
        Dim aObjFname As Z_SH
        aObjFname = Z_SH_Shobe
        Shobe_Load(aObjFname)
        Z_SH_Shobe = aObjFname

    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
 
        ' Calls the handler directly so the form height and GroupBox2 visibility match the
        ' checkbox before any data is shown.
        CheckBox1_CheckedChanged(CheckBox1, Nothing)
        If TableName <> Nothing Then
            Me.Text = "تعريف سرفصل حسابداري مرتبط به حساب " & TableName
        End If

        ' A positive TableCode means an existing row to edit; otherwise the code box gets
        ' E_Data.Max_Data's proposal for Code_SF and the SMS type defaults to index 1.
        If TableCode > 0 Then
            L_data()
        Else
            TextBox1.Text = E_Data.Max_Data(Me, "H_Sarfasl", "Code_SF", 1)

            ComboBox2.SelectedIndex = 1

        End If


    End Sub
    ''' <summary>
    ''' Resets every input and clears EditMode and TableCode, so the next save becomes an INSERT.
    ''' </summary>
    Sub Empty()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        txt_ADD.Clear()
        txt_Manzel.Clear()
        Z_Select1.Clear()
        Z_Select2.Clear()
        txt_Email.Clear()
        ComboBox2.SelectedIndex = 1
        EditMode = False
        TableCode = 0
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Returns early when the button is hidden or disabled, even if the handler is triggered
        ' some other way.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If

        ' The group and Z_Select2 selections are required only when the detail section is in use.
        If CheckBox1.Checked = True And Z_Select1.Text = "" Then
            E_Error.EmptyError(Z_Select1, Z_Select1.z_Caption, "")
            Exit Sub
        End If

        If CheckBox1.Checked = True And Z_Select2.Text = "" Then
            E_Error.EmptyError(Z_Select2, Z_Select2.z_Caption, "")
            Exit Sub
        End If
        If Not Z_SH_Shobe.Check_Validate Then
            Exit Sub
        End If
        S_Data()

        TextBox1.Focus()

    End Sub


    Sub L_data()
On Error GoTo L0
        Dim mTable As New DataSet
        ' Returns silently if the query fails or finds no row, leaving EditMode False, so a later
        ' save inserts instead of updating.
        If E_Data.Open_Data(Me, mTable, "Select * from H_Sarfasl Where Code_SF = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim Mydatarow = mTable.Tables("DB")
        If Mydatarow.Rows.Count = 0 Then Exit Sub
        EditMode = True
        TextBox1.Text = Mydatarow.Rows(0).Item(0).ToString
        TextBox2.Text = Mydatarow.Rows(0).Item(1).ToString
        ' IS_SFM is stored offset by one: a stored 0 gives -1, which is True, and a stored 1 gives
        ' 0, which is False. S_Data writes Val(Checked)+1, which is the reverse of this mapping.
        CheckBox1.Checked = Mydatarow.Rows(0).Item(2) - 1
        TextBox3.Text = Mydatarow.Rows(0).Item(3).ToString
        TextBox4.Text = Mydatarow.Rows(0).Item(4).ToString
        TextBox5.Text = Mydatarow.Rows(0).Item(5).ToString
        TextBox6.Text = Mydatarow.Rows(0).Item(6).ToString
        TextBox7.Text = Mydatarow.Rows(0).Item(7).ToString
        TextBox8.Text = Mydatarow.Rows(0).Item(8).ToString
        TextBox9.Text = Mydatarow.Rows(0).Item(9).ToString
        txt_ADD.Text = Mydatarow.Rows(0).Item(10).ToString
        txt_Manzel.Text = Mydatarow.Rows(0).Item(11).ToString
        Z_Select1.z_ID = Mydatarow.Rows(0).Item(12).ToString
        Z_Select2.z_ID = Mydatarow.Rows(0).Item(13).ToString
        ComboBox1.Text = ESH_Public.Null_Load(Mydatarow.Rows(0).Item("SF_SMS_Name").ToString)
        ComboBox2.SelectedIndex = ESH_Public.Null_Load(Mydatarow.Rows(0).Item("SF_SMS_Noe"))
        txtEgh.Text = Mydatarow.Rows(0).Item("Serial_SF").ToString
        txtPost.Text = Mydatarow.Rows(0).Item("Post_SF").ToString
        txtSabt.Text = Mydatarow.Rows(0).Item("Sabt_SF").ToString
        txtMeli.Text = Mydatarow.Rows(0).Item("Meli_SF").ToString
        txt_Email.Text = ESH_Public.Null_Load(Mydatarow.Rows(0).Item("Email").ToString)
        Textbox10_Bank.Text = Mydatarow.Rows(0).Item("Bank_SF").ToString
        Price_Etebar.z_Price = Mydatarow.Rows(0).Item("Price_Etebar")
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(Mydatarow.Rows(0).Item("Code_Shobe"))
        Exit Sub
L0:         E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")


    End Sub
    ''' <summary>
    ''' Doubles single quotes so text can sit inside a SQL literal, for example O'Neil becomes
    ''' O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds the statement from three parts: sql1 holds the key, name, flag and branch; sql_S
    ''' holds the detail values; SQL_D_S holds blank replacements for those details; Sql_End closes
    ''' the statement. Returns True only after a successful run.
    ''' </summary>
    Private Function S_Data() As Boolean
On Error GoTo l0
       

        Dim sql1 As String = ""

        Dim sql_S As String = ""
        Dim SQL_D_S As String = ""
        Dim Sql_End As String = ""
        Dim SQL_Insert_Table As String = ""

        If EditMode Then
            sql1 = "Update H_Sarfasl Set Code_SF = " & Val(TextBox1.Text) & ",Name_SF='" & SqlText(TextBox2.Text.Trim) & "',IS_SFM=" & Val(CheckBox1.Checked) + 1
            sql1 &= ",Code_Shobe = " & Z_SH_Shobe.Null_String
            sql_S = ",LName_SF='" & SqlText(TextBox3.Text.Trim) & "',Fame_SF='" & SqlText(TextBox4.Text.Trim) & "',Company_SF='" & SqlText(TextBox5.Text.Trim) & "',Tel_SF='" & SqlText(TextBox6.Text.Trim) & "',Tel2_SF='" & SqlText(TextBox7.Text.Trim) & "',Fax_SF='" & SqlText(TextBox8.Text.Trim) & "',Mobile_SF='" & SqlText(TextBox9.Text.Trim) & "',Add_1_SF='" & SqlText(txt_ADD.Text.Trim) & "',Add_2_SF='" & SqlText(txt_Manzel.Text.Trim) & "',ID_H_SFG=" & Z_Select1.z_ID & ",ID_H_SFR=" & Z_Select2.z_ID & ",SF_SMS_Name = '" & SqlText(ComboBox1.Text) & "',SF_SMS_Noe =" & ComboBox2.SelectedIndex

            sql_S &= ",Serial_SF='" & SqlText(txtEgh.Text) & "'"
            sql_S &= ",Post_SF='" & SqlText(txtPost.Text) & "'"
            sql_S &= ",Sabt_SF='" & SqlText(txtSabt.Text) & "'"
            sql_S &= ",Meli_SF='" & SqlText(txtMeli.Text) & "'"
            sql_S &= ",Email='" & SqlText(txt_Email.Text) & "'"
            sql_S &= ",Bank_SF='" & SqlText(Textbox10_Bank.Text) & "',Price_Etebar=" & Price_Etebar.z_Price
            ' Filters on TableCode, the code loaded for editing, so changing TextBox1 renumbers
            ' the row rather than missing it.
            Sql_End = " Where Code_SF =" & TableCode

            ' Used when CheckBox1 is unchecked, so the listed detail columns are reset instead of
            ' keeping stale values.
            SQL_D_S = ",LName_SF='', Fame_SF='', Company_SF='',Email='', Tel_SF='', Tel2_SF='', Fax_SF='', Mobile_SF='', Add_1_SF='', Add_2_SF='', ID_H_SFG=Null, ID_H_SFR=NULL,SF_SMS_Name = '',SF_SMS_Noe= 0"
            SQL_D_S &= ",Bank_SF = '',Price_Etebar =0"
        Else
            sql1 = "Insert into H_Sarfasl(Code_SF,Name_SF,IS_SFM,Code_Shobe,LName_SF,Fame_SF,Company_SF,Tel_SF,Tel2_SF,Fax_SF,Mobile_SF,Add_1_SF,Add_2_SF,ID_H_SFG,ID_H_SFR,SF_SMS_Name,SF_SMS_Noe,Serial_SF,Post_SF,Sabt_SF,Meli_SF,Email,Bank_SF,Price_Etebar) 
            values(" & Val(TextBox1.Text) & ",'" & SqlText(TextBox2.Text.Trim) & "'," & Val(CheckBox1.Checked) + 1

            sql1 &= "," & Z_SH_Shobe.Null_String
            sql_S = ",'" & SqlText(TextBox3.Text.Trim) & "','" & SqlText(TextBox4.Text.Trim) & "','" & SqlText(TextBox5.Text.Trim) & "','" & SqlText(TextBox6.Text.Trim) & "','" & SqlText(TextBox7.Text.Trim) & "','" & SqlText(TextBox8.Text.Trim) & "','" & SqlText(TextBox9.Text.Trim) & "','" & SqlText(txt_ADD.Text.Trim) & "','" & SqlText(txt_Manzel.Text.Trim) & "'," & Z_Select1.z_ID & "," & Z_Select2.z_ID & ",'" & SqlText(ComboBox1.Text) & "'," & ComboBox2.SelectedIndex

            sql_S &= ",'" & SqlText(txtEgh.Text) & "'"
            sql_S &= ",'" & SqlText(txtPost.Text) & "'"
            sql_S &= ",'" & SqlText(txtSabt.Text) & "'"
            sql_S &= ",'" & SqlText(txtMeli.Text) & "'"
            sql_S &= ",'" & SqlText(txt_Email.Text) & "'"
            sql_S &= ",'" & SqlText(Textbox10_Bank.Text) & "'," & Price_Etebar.z_Price

            ' Supplies 20 blank values, matching the 20 columns after Code_Shobe in the INSERT
            ' column list: nine strings, two nulls, the SMS name and type, six strings and the
            ' price.
            SQL_D_S = ",'','','','','','','','','',null,null,'',0,'','','','','','',0"
            Sql_End = ")"

            ' Only new rows get a link row in H_Sarfasl_H. HL joins the table name and code, for
            ' example "Bank" and code 12 give "Bank_12".
            If TableName <> "" Then
                SQL_Insert_Table = "Insert into H_Sarfasl_H (Code_SF,Code_H,HL) Values(" & Val(TextBox1.Text) & ",'" & SqlText(TableName) & "','" & SqlText(TableName) & "_" & Val(TextBox1.Text) & "')"
            End If
        End If
        If CheckBox1.Checked Then
            sql1 &= sql_S & Sql_End
        Else
            sql1 &= SQL_D_S & Sql_End
        End If

        ' Both statements go in one command separated by a line break. On failure the function
        ' exits with its default False.
        If E_Data.Sql_Command(Me, sql1 & vbCrLf & SQL_Insert_Table, True, "", Nothing) = False Then Exit Function
        ESH_Public.User_Log(ESH.[Public].User.ZS_User_Log.zs_sLog_New, TextBox1.Text, Me.Text & " " & TextBox2.Text)
        ' Clearing resets EditMode and TableCode before the Yes result is reported to the caller.
        Empty()
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' Any runtime error in building or running the statements lands here, and the function returns
' False.
l0:         E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    ''' <summary>
    ''' A height of 785 makes room for GroupBox2's detail fields; 200 shows only the header fields.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Select Case CheckBox1.Checked
            Case True
                Me.Height = 785
                GroupBox2.Visible = True
            Case Else
                Me.Height = 200
                GroupBox2.Visible = False
        End Select

    End Sub


End Class
