' A dialog that adds or edits one row, an item code and a quantity, in the table named by
' TableName. The caller sets TableName, TableCode, cCode_AN, cDate_F, cCode_F and Meform before
' showing it. On load, a positive TableCode reads that row and switches to update mode. Saving
' checks the input, runs an UPDATE or INSERT, clears the form and calls Meform.Sma, so the dialog
' is ready for another entry.
Imports ESH.Data
Imports ESH.Error

Public Class Frm_A_Tabdil_Sabt
    Inherits ESH.Tools.Form
    ''' <summary>
    ''' Key (ID_FTB) of the row being edited; zero or less means a new row. It is reset to 0 after
    ''' each save.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String

    Public cCode_F As Long
    Public cDate_F As String
    Public cCode_AN As Long

    Public Meform As Object
    Dim EditMode As Boolean = False


    Dim Noe_Faktor As Mdls_Anbar.Zen_Noe_Faktor = Mdls_Anbar.Zen_Noe_Faktor.F_T_Tabdil

    Dim Name_VH2 As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Z_S_Kala.Z_NoeCode = Noe_Faktor
        ' The item picker gets four newline-separated values in this order: warehouse code,
        ' invoice date, invoice code and a trailing 0.
        Z_S_Kala.Z_SQL_Anbar = cCode_AN & vbNewLine & cDate_F & vbNewLine & cCode_F & vbNewLine & 0
        lblVahed.Text = vbNullString
        If TableCode > 0 Then
            L_data()
        End If
    End Sub

    Private Sub TextBox_KeyPres(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNUM.KeyPress, Z_S_Kala.Z_KeyLost
        Select Case sender.Name
            Case txtNUM.Name
                MDL_Num_Adad(e, ".")
        End Select

        ' Enter moves focus from the item picker to the quantity once an item is chosen, then to
        ' Save once the quantity is positive.
        If e.KeyChar <> Chr(13) Then Exit Sub

        Select Case sender.Name
            Case Z_S_Kala.Name
                If sender.z_ID <> vbNullString Then txtNUM.Focus()
            Case txtNUM.Name
                If Val(sender.text) > 0 Then CmdSave.Focus()
        End Select
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change
        If sender.Text = "" Then Exit Sub
        ' Val turns an empty or non-numeric item id into 0 before the unit lookup.
        lblVahed.Text = E_Data.Find_Data(Me, "Select Name_VH FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Val(Z_S_Kala.z_ID))
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim DT As New DataSet
        If E_Data.Open_Data(Me, DT, "Select Code_K,Num_F from " & TableName & " Where ID_FTB = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim DTR As DataTable = DT.Tables("DB")
        If DTR.Rows.Count = 0 Then Exit Sub
        ' Update mode is set only when a row is found, so a missing key falls back to an insert.
        EditMode = True
        Z_S_Kala.z_ID = DTR.Rows(0).Item("Code_K")
        txtNUM.Text = Val(DTR.Rows(0).Item("Num_F"))
        DTR = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str_SQL As String = ""
        If EditMode Then
            Str_SQL = " Update " & TableName & " Set "
            Str_SQL &= " Code_K = " & Val(Z_S_Kala.z_ID)
            Str_SQL &= ", Num_F = " & Val(txtNUM.Text)
            Str_SQL &= "  Where ID_FTB =" & TableCode
        Else
            Str_SQL = "Insert into " & TableName & " (Code_K,Num_F) values("
            Str_SQL &= " " & Val(Z_S_Kala.z_ID)
            Str_SQL &= ", " & Val(txtNUM.Text)
            Str_SQL &= ")"
        End If
        If E_Data.Sql_Command(Me, Str_SQL, True, "", Nothing) = False Then Exit Function

        ' Clearing runs only after a successful command, so a failed save keeps the input.
        Empty()
        Call Meform.Sma()

        Exit Function
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub Empty()
        Z_S_Kala.Clear()
        txtNUM.Clear()
        lblVahed.Text = ""
        TableCode = 0
        EditMode = False
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checked here because this public handler can also be called directly while the button is
        ' hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Z_S_Kala.Text = vbNullString Then
            E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption, "")
        ElseIf Val(txtNUM.Text) <= 0 Then
            E_Error.EmptyError(txtNUM, " مقدار", "")
        Else
            Call S_Data()
            Z_S_Kala.Focus()
        End If
    End Sub

End Class
