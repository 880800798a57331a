Public Class Frm_H_Groh
    ''' <summary>
    ''' Caller sets this before showing the form: a positive value loads that Code_Groh row for
    ''' editing, while zero or less opens a blank form for a new record.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Becomes True only when L_data finds the row, so saving without a loaded row always runs an
    ''' Insert.
    ''' </summary>
    Private EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new record the code box is prefilled from E_Data.Max_Data over the Code_Groh
            ' column of H_Groh.
            TextBox1.Text = E_Data.Max_Data(Me, "H_Groh", "Code_Groh", 1)
        End If
    End Sub


    Public Sub Empty()
        TextBox1.Clear()
        TextBox2.Clear()
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ' Resetting both fields after a save means a further save on the same form inserts a new
        ' row rather than updating the previous one.
        EditMode = False
        TableCode = 0
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Calling this handler directly still does nothing while the button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' Val returns 0 for blank or non-numeric text, so "abc" fails here just as "0" does.
        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
        ElseIf TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
        ElseIf Val(ComboBox1.SelectedIndex) < 0 Then
            E_Error.EmptyError(ComboBox1, Label3.Text, "")
        ElseIf Val(ComboBox2.SelectedIndex) < 0 Then
            E_Error.EmptyError(ComboBox2, Label4.Text, "")
        Else
            S_Data()
            TextBox1.Focus()
        End If
    End Sub


    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' لود اطلاعات
    Public Sub L_data()
        On Error GoTo L0
        Dim TebDat As New DataSet
        If Not E_Data.Open_Data(Me, TebDat, "Select * from H_Groh Where Code_Groh = " & TableCode, Nothing, "DB") Then Exit Sub
        Dim TebDtT As DataTable = TebDat.Tables("DB")
        ' With no matching row the form stays in insert mode with the fields untouched.
        If TebDtT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Columns are read by position: code, name, then the two type values.
        TextBox1.Text = TebDtT.Rows(0).Item(0).ToString
        TextBox2.Text = TebDtT.Rows(0).Item(1).ToString
        ' Stored values are 1-based and list indexes 0-based, so a stored 2 selects the second
        ' item (index 1).
        ComboBox1.SelectedIndex = TebDtT.Rows(0).Item(2) - 1
        ComboBox2.SelectedIndex = TebDtT.Rows(0).Item(3) - 1
        TebDtT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------------------
    Private Function S_Data() As Boolean
        On Error GoTo L0
        '///////////////////// ذخیره وضعیت جدید /////////////////////////
        Dim Result As String = ""
        If EditMode Then
            ' The Where clause uses TableCode, the loaded code, so the code itself can be changed
            ' by the edit; doubling single quotes keeps a name such as O'Neil inside the SQL
            ' string.
            Result = "Update H_Groh Set Code_Groh = " & Val(TextBox1.Text) & ",Name_Groh ='" & TextBox2.Text.Trim.Replace("'", "''") & "',Noe_Groh =" & Val(ComboBox1.SelectedIndex) + 1 & ",Noe_Taraz =" & Val(ComboBox2.SelectedIndex) + 1 & " Where Code_Groh =" & TableCode
        Else
            ' Values are given without column names, so they must follow the table's column order:
            ' code, name, Noe_Groh, Noe_Taraz.
            Result = "Insert into H_Groh values(" & Val(TextBox1.Text) & ",'" & TextBox2.Text.Trim.Replace("'", "''") & "'," & Val(ComboBox1.SelectedIndex) + 1 & "," & Val(ComboBox2.SelectedIndex) + 1 & ")"
        End If
        ' A failed command returns False without logging or clearing the form.
        If Not E_Data.Sql_Command(Me, Result, True, "", Nothing) Then Exit Function

        '/////////////////// نوشتن در تاریخچه تغییرات
        ESH_Public.User_Log(4, TextBox1.Text, Me.Text & " " & TextBox2.Text)
        Empty()
        ' Setting DialogResult closes the form when it was shown modally and tells the caller a
        ' save happened.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, ComboBox1.KeyPress, ComboBox2.KeyPress
        ' Every key typed into TextBox1, Enter included, goes through MDL_Num_Adad before the
        ' Enter check.
        Select Case sender.Name
            Case TextBox1.Name
                MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along the chain code, name, first list, second list, then the Save
        ' button.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case TextBox1.Name
                TextBox2.Focus()
            Case TextBox2.Name
                ComboBox1.Focus()
            Case ComboBox1.Name
                ComboBox2.Focus()
            Case ComboBox2.Name
                CmdSave.Focus()
        End Select
    End Sub

End Class
