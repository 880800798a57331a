''' <summary>
''' Lets the user enter a numeric code and a name, then saves them as one row of a table whose
''' table, key column and name column come from public fields set before the form opens. On load, a
''' positive Code_Data loads that row into the two boxes; otherwise the code box is prefilled from
''' E_Data.Max_Data. Saving checks both boxes, then S_Data inserts or updates the row, sets
''' DialogResult to Yes and clears the form through Empty, so a later save inserts again. Pressing
''' Enter moves focus from the code box to the name box, then to the save button.
''' </summary>
Public Class Frm_New_Select
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private zN_Select As Zen_Noe_Select
    Public Name_Fild As String, Name_ID As String
    Public me_Caption As String
    Public Code_Data As Long
    Public Name_Name As String
    Public MeName As String
    Sub New()
        Me.InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Me.me_Caption
        ' A positive Code_Data means an existing row is being edited, so the prefilled code is
        ' skipped.
        If Me.Code_Data > 0 Then
            L_data()
            Exit Sub
        End If
        TextBox1.Text = E_Data.Max_Data(Me, Name_Fild, Name_ID, 1)
    End Sub
    Public Sub Empty()
        Code_Data = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible Or (Not CmdSave.Enabled) Then Exit Sub
        ' Val reads leading digits, so empty text, "abc" or "0" all give 0 and are rejected.
        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If
        S_Data()
        TextBox1.Focus()
    End Sub
    Sub L_data()
        On Error GoTo L0
        Dim Rs As New DataSet
        ' Only the first row's first two columns are read, which assumes the key column comes
        ' first and the name column second.
        E_Data.Open_Data(Me, Rs, "Select * From " & Name_Fild & " Where " & Name_ID & " = " & Code_Data, Nothing, "DB")
        With Rs
            ' If no row matches, Rows(0) raises an error and control jumps to L0.
            TextBox1.Text = .Tables(0).Rows(0).Item(0).ToString
            TextBox2.Text = .Tables(0).Rows(0).Item(1).ToString
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data", True, "")
    End Sub
    Private Sub S_Data()
        On Error GoTo L0
        Dim SSQL As String = Nothing
        ' Inserts when no row has key Code_Data or Code_Data is 0, and otherwise updates. Because
        ' Or evaluates both sides, the lookup runs even when Code_Data is 0.
        If E_Data.Find_Data(Me, "Select * From " & Name_Fild & " Where " & Name_ID & " = " & Code_Data) = Nothing Or Code_Data = 0 Then
            If Name_Fild = "A_T_Groh" Then
                ' A_T_Groh also gets Code_A_GH set to 0 and NG set to "0-" plus the code, so code
                ' 12 gives '0-12'.
                SSQL = "Insert Into " & Name_Fild & "(" & Name_ID & "," & Name_Name & ",Code_A_GH,NG) VALUES (" & Val(TextBox1.Text) & ",'" & TextBox2.Text.Trim.Replace("'", "''") & "',0,'0-" & Val(TextBox1.Text) & "')"
            Else
                ' Single quotes are doubled so a name such as it's stays inside the SQL string
                ' literal.
                SSQL = "Insert Into " & Name_Fild & "(" & Name_ID & "," & Name_Name & ") VALUES (" & Val(TextBox1.Text) & ",'" & TextBox2.Text.Trim.Replace("'", "''") & "')"
            End If

        Else
            ' The Set clause takes the new code and the Where clause the old Code_Data, so an edit
            ' can change the key.
            SSQL = "Update " & Name_Fild & " Set " & Name_ID & "= " & Val(TextBox1.Text) & "," & Name_Name & "= '" & TextBox2.Text.Trim.Replace("'", "''") & "' Where " & Name_ID & " = " & Code_Data
        End If
        ' On failure, the input and DialogResult are left unchanged.
        If Not E_Data.Sql_Command(Me, SSQL, True, "", Nothing) Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.Yes
        Empty()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "S_Data", True, "")
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        Select Case sender.name
            Case TextBox1.Name
                ' Only the code box passes its key presses to MouseKeybord.MDL_Num_Adad.
                MouseKeybord.MDL_Num_Adad(e, "")
        End Select
        ' Enter advances focus; any other key stops here.
        If e.KeyChar <> Chr(Keys.Enter) Then
            Exit Sub
        End If
        Select Case sender.Name
            Case TextBox1.Name
                TextBox2.Focus()
            Case TextBox2.Name
                CmdSave.Focus()
        End Select
    End Sub
End Class
