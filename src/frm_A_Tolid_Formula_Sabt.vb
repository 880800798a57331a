' Edits one row, keyed by ID_FTF, of a table whose name the caller supplies at runtime; the row
' holds a store code, an item code, a quantity and a price. The caller sets TableName, TableCode
' and Meform before showing the form. On load, a positive TableCode fills the controls from the
' row and switches to update mode. Saving validates the fields, runs an insert or an update,
' clears the form and calls Meform.Sma.
Imports System.Data.SqlClient

Public Class frm_A_Tolid_Formula_Sabt
    Public TableCode As Int64
    Public TableName As String
    Public Meform As Object
    ''' <summary>
    ''' Chooses between UPDATE and INSERT in S_Data; only L_data sets it, when a row is found, and
    ''' Empty resets it.
    ''' </summary>
    Dim EditMode As Boolean = False
    Dim Name_VH2 As String


    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub Z_S_Anbar_Z_Change(ByVal sender As Object) Handles Z_S_Anbar.Z_Change
        ' Hands the chosen store id to the item picker through its Z_SQL_Anbar property.
        If sender.name = Z_S_Anbar.Name Then Z_S_Kala.Z_SQL_Anbar = Z_S_Anbar.z_ID
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A TableCode of zero or less means a new record, so nothing is loaded.
        lblVahed.Text = Nothing : If TableCode > 0 Then L_data()
    End Sub
    Private Sub TextBox_KeyPres(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNUM.KeyPress, Z_S_Kala.Z_KeyLost, Z_S_Anbar.Z_KeyLost, Price_Vahed.Z_KeyLost
        Select Case sender.Name
            ' Quantity keystrokes pass through MDL_Num_Adad, which receives "." as its second
            ' argument.
            Case txtNUM.Name : MDL_Num_Adad(e, ".")
        End Select
        ' Enter moves focus from store to item to quantity to price to save, but only once the
        ' current field holds a value, and the quantity must be above zero.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case sender.Name
                Case Z_S_Anbar.Name : If Not sender.z_ID = Nothing Then Z_S_Kala.Focus()
                Case Z_S_Kala.Name : If Not sender.z_ID = Nothing Then txtNUM.Focus()
                Case txtNUM.Name : If Val(sender.text) > 0 Then Price_Vahed.Focus()
                Case Price_Vahed.Name : CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change
        If sender.Text = "" Then Exit Sub
        ' Looks up the unit name through the item's Code_VH; Val turns an empty id into 0.
        lblVahed.Text = E_Data.Find_Data(Me, "Select Name_VH FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Val(Z_S_Kala.z_ID))
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me, DS, "Select Code_An,Code_K,Num_F,Price_M from " & TableName & " Where ID_FTF = " & TableCode, Nothing, "DB") Then Exit Sub
        With DS.Tables("DB")
            ' With no matching row, EditMode stays False and a later save inserts a new row.
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            Z_S_Anbar.z_ID = .Rows(0)("Code_AN")
            Z_S_Kala.z_ID = .Rows(0)("Code_K")
            txtNUM.Text = .Rows(0)("Num_F")
            Price_Vahed.z_Price = Val(.Rows(0)("Price_M"))
        End With
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str As String = ""
        If EditMode Then
            Str = " Update " & TableName & " Set "
            Str &= "  Code_AN = " & Val(Z_S_Anbar.z_ID)
            Str &= ", Code_K = " & Val(Z_S_Kala.z_ID)
            Str &= ", Num_F = " & Val(txtNUM.Text)
            ' A hidden price field leaves the stored price unchanged on update, while an insert
            ' always writes Val of the price, which is 0 when blank.
            If Price_Vahed.Visible Then Str &= ", Price_M = " & Val(Price_Vahed.z_Price)
            Str &= "  Where ID_FTF =" & TableCode
        Else
            Str = " Insert into " & TableName & " (Code_An,Code_K,Num_F,Price_M) values("
            Str &= " " & Val(Z_S_Anbar.z_ID)
            Str &= "," & Val(Z_S_Kala.z_ID)
            Str &= "," & Val(txtNUM.Text)
            Str &= "," & Val(Price_Vahed.z_Price)
            Str &= ")"
        End If
        If Not E_Data.Sql_Command(Me, Str, True) Then Exit Function
        ' Empty sets TableCode to 0 and EditMode to False, so after an edit the next save inserts
        ' a new row.
        Empty()
        Meform.Sma()
        Exit Function
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
    Private Sub Empty()
        Z_S_Kala.Clear() : Z_S_Anbar.Clear() : Price_Vahed.Clear() : txtNUM.Clear()
        lblVahed.Text = "" : TableCode = 0 : EditMode = False
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The guard also covers direct calls to this public handler while the button is hidden or
        ' disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Z_S_Anbar.Text = Nothing Then E_Error.EmptyError(Z_S_Anbar, Z_S_Anbar.z_Caption, "") : Exit Sub
        If Z_S_Kala.Text = Nothing Then E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption, "") : Exit Sub
        ' Val("abc") returns 0, so a non-numeric quantity is rejected just like zero.
        If Val(txtNUM.Text) <= 0 Then E_Error.EmptyError(txtNUM, " مقدار", "") : Exit Sub
        If Price_Vahed.Visible Then
            If Val(Price_Vahed.z_Price) <= 0 Then E_Error.EmptyError(Price_Vahed, lbl_Price.Text, "") : Exit Sub
        End If
        S_Data()
        Z_S_Anbar.Focus()
    End Sub

End Class
