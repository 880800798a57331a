''' <summary>
''' A form that creates or edits one checkbook record in K_Daste, with its branch, its Code_HB value
''' and its range of check numbers. The caller sets TableCode before showing it; on Load a positive
''' TableCode makes L_data fetch the row and switch to edit mode, otherwise the next free code is
''' proposed. CmdSave_Click validates the fields and then calls S_Data. S_Data either updates the
''' record or inserts it together with one K_Check_S row per check number, then sets DialogResult to
''' Yes. EditMode, set only by L_data, decides which of the two paths S_Data takes.
''' </summary>
Public Class Frm_K_Daste
    Public TableCode As Long
    Public TableName As String
    Dim EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        ' This call is required by the Designer.
        InitializeComponent()
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (TableCode > 0) Then
            L_data()
        Else
            TextBox1.Text = E_Data.Max_Data(Me, "K_Daste", "Code_KD", 1)
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Because the handler is Public it can be called directly, and this guard makes such calls
        ' respect the button's current state.
        If (CmdSave.Visible = False Or CmdSave.Enabled = False) Then
            Exit Sub
        End If

        If (Val(TextBox1.Text) < 1) Then
            E_Error.EmptyError(TextBox1, Label1.Text)
            Exit Sub
        End If

        If Z_SH1.Text = "" Then
            E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption)
            Exit Sub
        End If

        If (Val(TextBox2.Text) = 0) Then
            E_Error.EmptyError(TextBox2, Label2.Text)
            Exit Sub
        End If
        ' Equal first and last numbers pass as a one-leaf book; a last number below the first is
        ' rejected.
        If (Val(TextBox3.Text) = 0 Or Val(TextBox3.Text) < Val(TextBox2.Text)) Then
            E_Error.EmptyError(TextBox3, Label3.Text)
            Exit Sub
        End If

        ' Compares the leaf count, which is the difference of the numbers plus one
        ' (see lblC).
        If (Val(TextBox3.Text) - Val(TextBox2.Text) + 1) > 100 Then
            ' For example, 101 to 200 gives 100 leaves and passes, while 101 to 201 gives 101 and
            ' stops here.
            E_Error.MDL_MsgBox("دسته چك بزرگتر از صد برگي موجود نمي باشد - لطفا شماره چكها را كنترل نماييد", ESH.Error.ESH_Error.Noe_Msgbox.msg_Information, Me.Text)
            Exit Sub
        End If

        If Z_SH_Shobe.Check_Validate() = False Then
            Exit Sub
        End If

        S_Data()
        TextBox1.Focus()

    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        ' If the query fails or returns no row the method exits quietly with EditMode still False,
        ' so a later save would insert.
        If E_Data.Open_Data(Me, DS, "Select * from K_Daste Where Code_KD = " & TableCode, Nothing, "DB") = False Then
            Exit Sub
        End If
        Dim DT As DataTable = DS.Tables("DB")
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' Columns are read by position: code, Code_HB, first number and last number, so this
        ' depends on the table's column order. Only Code_Shobe is read by name.
        TextBox1.Text = DT.Rows(0).Item(0).ToString
        Z_SH1.z_ID = DT.Rows(0).Item(1)
        TextBox2.Text = DT.Rows(0).Item(2).ToString
        TextBox3.Text = DT.Rows(0).Item(3).ToString
        ' The range is locked in edit mode because the update path never adds or changes K_Check_S
        ' rows.
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(DT.Rows(0).Item("Code_Shobe"))
        DT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        ' The seed SELECT returns no rows because 1>1 is false, so only the appended UNION rows
        ' are inserted. In edit mode it stays as is, and executing it inserts nothing.
        Dim SQL_tab As String = " INSERT INTO K_Check_S (Code_K_Noe,Price,BGN,Code_Check ,Code_KD,Code_Shobe,SN_Check) " & _
            "Select 0,0,0,0,0,NULL,0 Where 1>1 "
        If EditMode = True Then
            SQL = " Update K_Daste Set "

            SQL &= "Code_KD = " & Val(TextBox1.Text)
            SQL &= ",Code_HB = " & Z_SH1.z_ID
            SQL &= ",Min_Code =  " & Val(TextBox2.Text)
            SQL &= ",Max_Code =  " & Val(TextBox3.Text)
            SQL &= ",BGN = 1 "
            SQL &= "," & "Code_Shobe = " & Z_SH_Shobe.Null_String()

            SQL &= " Where Code_KD = " & TableCode
        Else
            ' The positional VALUES list must match the table's column order.
            SQL = "Insert into K_Daste values("
            SQL &= Val(TextBox1.Text)
            SQL &= "," & Z_SH1.z_ID
            SQL &= ", " & Val(TextBox2.Text)
            SQL &= ", " & Val(TextBox3.Text)
            SQL &= ", " & 1
            SQL &= "," & 1
            SQL &= "," & Z_SH_Shobe.Null_String()
            SQL &= ")"

            ' Each leaf gets the next Code_Check. For example, numbers 5 to 7 with CS starting at
            ' 40 give rows 40/5, 41/6 and 42/7.
            Dim CS As Double = E_Data.Max_Data(Me, "K_Check_S", "Code_Check", 1)
            For i As Double = Val(TextBox2.Text) To Val(TextBox3.Text)
                SQL_tab &= " Union Select 1,0,1," & CS & " , " & Val(TextBox1.Text) & " , " & Z_SH_Shobe.Null_String() & "," & i & " " & Chr(13) & Chr(10)

                CS += 1
            Next
        End If
        ' The two commands run separately. If the second one fails, the first is not rolled back
        ' here.
        If E_Data.Sql_Command(Me, SQL) = False Then

            Return False
        End If
        If E_Data.Sql_Command(Me, SQL_tab) = False Then

            Return False
        End If
        ESH_Public.User_Log(4, TextBox1.Text, Me.Text)

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' If an error occurs, the error box is shown and the function returns its default value of False.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)

    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, Z_SH1.Z_KeyLost, TextBox2.KeyPress, TextBox3.KeyPress
        Dim sname As Object = sender.Name
        ' Once the negations are resolved, the digit filter applies to TextBox1, TextBox2 and
        ' TextBox3, but not to Z_SH1.
        If Not (sname <> TextBox1.Name AndAlso sname <> TextBox2.Name) OrElse sname = TextBox3.Name Then

            MouseKeybord.MDL_Num_Adad(e, "")
        End If

        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case TextBox1.Name
                    If sender.text <> "" Then
                        Z_SH1.Focus()
                    End If
                Case Z_SH1.Name
                    ' TextBox2 is skipped when it is locked in edit mode.
                    If TextBox2.Enabled = True Then
                        TextBox2.Focus()
                    Else
                        CmdSave.Focus()
                    End If
                Case TextBox2.Name
                    If sender.text <> "" Then
                        TextBox3.Focus()
                    End If
                Case TextBox3.Name
                    CmdSave.Focus()

            End Select
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged, TextBox2.TextChanged
        ' The label is left blank while the last number is below the first.
        lblC.Text = ""
        If Val(TextBox3.Text) >= Val(TextBox2.Text) Then
            lblC.Text = "دسته چك " & Val(TextBox3.Text) - Val(TextBox2.Text) + 1 & " برگي"
        End If

    End Sub
End Class
