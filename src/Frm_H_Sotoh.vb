''' <summary>
''' A data-entry form adds or edits one row of table H_Sotoh, holding a code, a name, a length and a
''' color. On load, a positive TableCode makes L_data read that row and switch on EditMode;
''' otherwise the code box is filled from E_Data.Max_Data and locked. CmdSave_Click checks the three
''' boxes and then calls S_Data. S_Data builds an Update or an Insert depending on EditMode, runs
''' it, logs the entry, clears the form and sets DialogResult to Yes.
''' </summary>
Public Class Frm_H_Sotoh
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Only L_data sets this, and only when the row exists. Empty clears it, so it decides between
    ''' Update and Insert in S_Data.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Color_DLG As New System.Windows.Forms.ColorDialog
    '------------------------------------------
    '-------------------- Form Closing
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caller must set TableCode before the form loads. Zero or less means a new record.
        If TableCode > 0 Then
            L_data()
        Else
            TextBox1.Text = CType(E_Data.Max_Data(Me, "H_Sotoh", "Code_Sath", 1), String)
            TextBox1.Enabled = False
        End If
    End Sub
    '------------------------------------------------------------------
    Public Sub Empty()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        EditMode = False
        ' Clearing TableCode and EditMode makes the next save an Insert.
        TableCode = 0
    End Sub
    '------------------------------------------------------------------
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The sub is Public, so this guard stops direct calls from saving when the button is
        ' hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' Val gives 0 for empty or non-numeric text, so "abc" fails this check just like an empty
        ' box.
        If Val(TextBox1.Text) < 1 Then E_Error.EmptyError(TextBox1, Label1.Text) : Exit Sub
        If TextBox2.Text = "" Then E_Error.EmptyError(TextBox2, Label2.Text) : Exit Sub
        If Val(TextBox3.Text) < 1 Then E_Error.EmptyError(TextBox3, Label3.Text) : Exit Sub

        S_Data()
        TextBox1.Focus()
    End Sub
    Public Sub L_data()
        On Error GoTo ErrHandler
        Dim DS As New DataSet
        Dim DT As DataTable

        If E_Data.Open_Data(Me, DS, "Select * from H_Sotoh Where Code_Sath = " & TableCode, Nothing, "DB") = False Then Exit Sub
        DT = DS.Tables("DB")

        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        TextBox1.Text = DT.Rows(0).Item(0).ToString
        TextBox2.Text = DT.Rows(0).Item(1).ToString
        TextBox3.Text = DT.Rows(0).Item(2).ToString
        ' The color column holds a Win32 integer. S_Data writes it back with ToWin32, so the color
        ' survives the round trip.
        VcmdColor5.BackColor = ColorTranslator.FromWin32(CInt(DT.Rows(0).Item(3)))

        ' In edit mode the code and length boxes are locked.
        TextBox1.Enabled = False
        TextBox3.Enabled = False
        DT = Nothing
        Exit Sub
ErrHandler:
        E_Error.Error_Box(Err(), Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo ErrHandler

        Dim Str As String = ""

        If EditMode = True Then
            ' The WHERE clause uses TableCode, the code that was loaded, not the text box. Single
            ' quotes in the name are doubled for the SQL literal.
            Str = "Update H_Sotoh Set Code_Sath = " & Val(TextBox1.Text) & ",Name_Sath ='" & TextBox2.Text.Trim.Replace("'", "''") & "',Len_Sath =" & Val(TextBox3.Text) & ",Color_Sath =" & ColorTranslator.ToWin32(VcmdColor5.BackColor) & " Where Code_Sath =" & TableCode
        Else
            Str = "Insert into H_Sotoh values(" & Val(TextBox1.Text) & ",'" & TextBox2.Text.Trim.Replace("'", "''") & "'," & Val(TextBox3.Text) & "," & ColorTranslator.ToWin32(VcmdColor5.BackColor) & ")"
        End If
        If E_Data.Sql_Command(Me, Str) = False Then Exit Function
        ' Logging happens only after Sql_Command succeeds; on failure the function returns False.
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.DataEntry, TextBox1.Text, Me.Text & " " & TextBox2.Text)
        Call Empty()

        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.Yes

        Return True
        Exit Function
ErrHandler:
        E_Error.Error_Box(Err(), Me, "S_Data_" & Me.Text)
    End Function
    '------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------
    '----------------------------------------------- Texts KeyPress Text Length Limit
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress
        ' Only TextBox1 goes through the MDL_Num_Adad key filter.
        Select Case sender.Name
            Case TextBox1.Name
                MDL_Num_Adad(e)
        End Select
        ' Enter moves focus from the code box to the name, then the length, then Save.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case TextBox1.Name
                    TextBox2.Focus()
                Case TextBox2.Name
                    TextBox3.Focus()
                Case TextBox3.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    Private Sub VcmdColor5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VcmdColor5.Click
        If Color_DLG.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        sender.BackColor = Color_DLG.Color
    End Sub
End Class
