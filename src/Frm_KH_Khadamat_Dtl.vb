' A Windows form that adds or edits one detail row in a table named by TableName: an item code, a
' description, a quantity, a unit price and a discount. When TableCode is positive on load, that
' row is read and the form switches to update mode; otherwise saving inserts a new row. The price
' fields stay consistent: changes to quantity, unit price or discount recompute the total, and
' typing a total works the unit price back out. After a successful save the form clears itself and
' calls SMA on the object in Meform.
Imports ESH.Error

Public Class Frm_KH_Khadamat_Dtl
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' ID_KH of the row being edited. Zero or less means a new row, and it is reset to 0 after each
    ''' save.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    Public Meform As Object 'Forme k in forme az an farakhani shodeh
    ''' <summary>
    ''' Set to True only by L_data when the row is found. S_Data uses it to choose between UPDATE
    ''' and INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblHorof.Text = Nothing
        lblVahed.Text = Nothing
        If TableCode > 0 Then
            L_data()
        End If
    End Sub
    Private Sub txtNUM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNUM.TextChanged
        Price_Vahed_Z_Change(Price_Vahed, e)
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change
        ' Fetches the unit name by joining on the selected code. Val turns an empty id into 0.
        lblVahed.Text = E_Data.Find_Data(Me, "Select Name_VH From KH_T_DTL Inner Join A_Vahed On A_Vahed.Code_VH = KH_T_DTL.Code_VH Where Code_KHS = " & Val(Z_KH_DTL.z_ID))
        txtSharh.Text = Z_KH_DTL.Text
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim D As New DataSet
        If Not E_Data.Open_Data(Me, D, "Select Code_KHS,Sharh,Num_KH,Price,Takhfif from " _
                                & TableName & " Where ID_KH = " & TableCode, Nothing) Then Exit Sub
        Dim Dr As DataTable = D.Tables("DB")
        ' If no row is found, EditMode stays False, so a later save inserts instead of updating.
        If Dr.Rows.Count = 0 Then Exit Sub
        EditMode = True

        Z_KH_DTL.z_ID = Val(Dr.Rows(0).Item("Code_KHS").ToString)
        txtSharh.Text = Dr.Rows(0).Item("Sharh").ToString
        txtNUM.Text = Val(Dr.Rows(0).Item("Num_KH"))
        Price_Vahed.z_Price = Val(Dr.Rows(0).Item("Price"))
        Price_Takhfif.z_Price = Val(Dr.Rows(0).Item("Takhfif"))

        ' Recomputes the total from the loaded values. Passing Price_Vahed as the sender also
        ' refreshes the amount-in-words label.
        Price_Vahed_Z_Change(Price_Vahed, Nothing)
        Dr = Nothing
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Sql As String = ""
        If EditMode Then
            Sql = " Update " & TableName & " Set "
            Sql &= "  Code_KHS = " & Val(Z_KH_DTL.z_ID)
            ' Single quotes are doubled so the description cannot end the SQL string literal.
            Sql &= ", Sharh = '" & txtSharh.Text.Trim().Replace("'", "''") & "'"
            Sql &= ", Num_KH = " & Val(txtNUM.Text)
            Sql &= ", Price = " & Val(Price_Vahed.z_Price)
            Sql &= ", Takhfif = " & Val(Price_Takhfif.z_Price)
            Sql &= "  Where ID_KH =" & TableCode
        Else
            Sql = "Insert into " & TableName & " (Code_KHS,Sharh,Num_KH,Price,Takhfif) values("
            Sql &= " " & Val(Z_KH_DTL.z_ID)
            Sql &= ", '" & txtSharh.Text.Trim.Replace("'", "''") & "'"
            Sql &= ", " & Val(txtNUM.Text)
            Sql &= ", " & Val(Price_Vahed.z_Price)
            Sql &= ", " & Val(Price_Takhfif.z_Price)
            Sql &= ")"
        End If
        ' If the command fails, the inputs are kept and Meform is not refreshed.
        If Not E_Data.Sql_Command(Me, Sql) Then Exit Function
        ' Empty resets TableCode and EditMode, so the next save inserts a new row.
        Call Empty()
        Meform.SMA()
        Exit Function
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
    Private Sub Empty()
        Z_KH_DTL.Clear()
        txtNUM.Clear()
        lblHorof.Text = ""
        lblVahed.Text = ""
        Price_Vahed.Clear()
        Price_Jame.Clear()
        Price_Takhfif.Clear()
        TableCode = 0
        EditMode = False
    End Sub


    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public, so it may be called directly. This guard makes it do nothing
        ' while the button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Z_KH_DTL.Text = Nothing Then
            E_Error.EmptyError(Z_KH_DTL, Z_KH_DTL.z_Caption)
        ElseIf Val(txtNUM.Text) <= 0 Then
            E_Error.EmptyError(txtNUM, " مقدار")
        ElseIf Price_Vahed.z_Price <= 0 Then
            E_Error.EmptyError(Price_Vahed, "مبلغ")
        Else
            S_Data()
            Z_KH_DTL.Focus()
        End If
    End Sub

    Private Sub Price_Jame_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Price_Jame.Z_KeyPress
        If Val(txtNUM.Text) = 0 Then Exit Sub
        ' This inverts the total formula. For example, a total of 900, a quantity of 3 and a
        ' discount of 20 give a unit price of 300 + 20 = 320.
        Price_Vahed.z_Price = Math.Round(Price_Jame.z_Price / Val(txtNUM.Text)) + Price_Takhfif.z_Price
    End Sub

    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Price_Vahed.Z_Change, Price_Takhfif.Z_Change
        ' Only unit-price changes update the words label. Discount changes affect only the total.
        If Sender.name = Price_Vahed.Name Then lblHorof.Text = Price_Vahed.z_Horof
        ' The total is (unit price − discount) × quantity, so (320 − 20) × 3 = 900.
        Price_Jame.z_Price = (Price_Vahed.z_Price - Price_Takhfif.z_Price) * Val(txtNUM.Text)
    End Sub

End Class
