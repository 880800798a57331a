''' <summary>
''' A form that saves one row of the table named by TableName. The row holds a first
''' Z_S_Anbar/Z_S_Kala/quantity set, an optional second set and, in one layout, a price. Frm_Load
''' turns N_F into a layout: either the second set is shown or the price is. If TableCode is
''' positive, L_data fills the controls from that row and turns on edit mode. CmdSave_Click
''' validates the input and passes quantity totals to Mdl_A_Mojodi; S_Data then runs an UPDATE or
''' INSERT, clears the form through Empty and calls Sma on Meform.
''' </summary>
Public Class Frm_A_Tolid_Sabt
    ''' <summary>
    ''' ID_FT of the row being edited. A value above zero at load makes Frm_Load call L_data, and
    ''' Empty sets it back to 0 so the next save inserts.
    ''' </summary>
    Public TableCode As Int64
    Public TableName As String
    Public cCode_F As Int64
    Public cDate_F As String
    Public Meform
    ''' <summary>
    ''' Frm_Load converts this with CInt, so it must hold a value that converts to an integer.
    ''' </summary>
    Public N_F
    ''' <summary>
    ''' Chooses UPDATE or INSERT in S_Data. Only L_data turns it on, and only when it finds a row.
    ''' </summary>
    Dim EditMode As Boolean = False
    Dim Noe_Faktor As Mdls_Anbar.Zen_Noe_Faktor
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' These hold the last warehouse ID sent to each Z_S_Kala, so Z_SQL_Anbar is reassigned only
    ''' when the selection actually changes.
    ''' </summary>
    Dim Code_AN1 As Int64
    Dim Code_AN2 As Int64
    Dim Name_VH2 As String
    Private Sub Z_S_Anbar_Z_Change(ByVal sender As Object) Handles Z_S_Anbar.Z_Change, Z_S_Anbar2.Z_Change
        Select Case sender.name
            Case Z_S_Anbar.Name
                If Code_AN1 <> Z_S_Anbar.z_ID Then
                    ' Four CRLF-separated lines: warehouse ID, cDate_F, cCode_F and 0. For
                    ' example, ID 3 with cCode_F 15 gives "3", the date, "15", "0".
                    Z_S_Kala.Z_SQL_Anbar = Z_S_Anbar.z_ID & vbCrLf & cDate_F & vbCrLf & cCode_F & vbCrLf & 0
                    Code_AN1 = Z_S_Anbar.z_ID
                End If
            Case Z_S_Anbar2.Name
                If Code_AN2 <> Z_S_Anbar2.z_ID Then
                    Z_S_Kala2.Z_SQL_Anbar = Z_S_Anbar2.z_ID & vbCrLf & cDate_F & vbCrLf & cCode_F & vbCrLf & 0
                    Code_AN2 = Z_S_Anbar2.z_ID
                End If
        End Select
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Noe_Faktor = CInt(N_F)
        Z_S_Kala.Z_NoeCode = Noe_Faktor
        Z_S_Kala2.Z_NoeCode = Noe_Faktor
        ' F_T_Tolid shows GroupBox3 and hides the price; F_T_Tolid_Riz does the reverse. Any other
        ' value keeps the designer layout. Whether the price is visible later decides if Price_M
        ' is validated and written.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.F_T_Tolid
                GroupBox3.Visible = True
                GroupBox2.Text = "ماده اولیه"
                lbl_Price.Visible = False
                Price_Vahed.Visible = False
                Me.Height = 430
            Case Mdls_Anbar.Zen_Noe_Faktor.F_T_Tolid_Riz
                GroupBox3.Visible = False
                GroupBox2.Text = "ماده تولید شده"
                lbl_Price.Visible = True
                Price_Vahed.Visible = True
                Me.Height = 290
        End Select

        ' Both unit labels are blanked before any row is loaded.
        lblVahed.Text = Nothing
        lblVahed2.Text = Nothing
        If TableCode > 0 Then L_data()
    End Sub
    Private Sub TextBox_KeyPres(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNUM.KeyPress, Z_S_Anbar.Z_KeyLost, Z_S_Kala.Z_KeyLost, txtNUM2.KeyPress, Z_S_Anbar2.Z_KeyLost, Z_S_Kala2.Z_KeyLost, Price_Vahed.Z_KeyLost
        Dim sname = sender.Name

        ' Every key typed in either quantity box goes through MDL_Num_Adad, with "." passed in.
        ' This happens before the Enter test below.
        If sname = txtNUM.Name OrElse sname = txtNUM2.Name Then MDL_Num_Adad(e, ".")
        ' Only Enter moves focus. Each step needs a selected ID or a positive quantity before
        ' focus moves to the next control, ending at CmdSave.
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        Select Case sender.Name
            Case Z_S_Anbar.Name
                If sender.z_ID <> Nothing Then Z_S_Kala.Focus()

            Case Z_S_Kala.Name
                If sender.z_ID <> Nothing Then txtNUM.Focus()

            Case txtNUM.Name
                If Val(sender.text) > 0 Then
                    If Z_S_Anbar2.Visible Then Z_S_Anbar2.Focus() Else Price_Vahed.Focus()
                End If
            Case Price_Vahed.Name
                CmdSave.Focus()
            Case Z_S_Anbar2.Name
                If sender.z_ID <> Nothing Then Z_S_Kala2.Focus()

            Case Z_S_Kala2.Name
                If sender.z_ID <> Nothing Then txtNUM2.Focus()

            Case txtNUM2.Name
                If Val(sender.text) > 0 Then CmdSave.Focus()

        End Select
    End Sub
    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change, Z_S_Kala2.Z_Change
        ' Both unit labels are looked up again whichever control changed. An empty ID becomes 0
        ' through Val.
        If sender.Text = "" Then Exit Sub
        lblVahed.Text = E_Data.Find_Data(Me, "Select Name_VH FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Val(Z_S_Kala.z_ID))

        lblVahed2.Text = E_Data.Find_Data(Me, "Select Name_VH FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Val(Z_S_Kala2.z_ID))
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim D_S As New DataSet
        ' Reads the single row for ID_FT; Isnull turns a missing Price_M into 0. If the read
        ' fails, the method returns without changing anything.
        If Not E_Data.Open_Data(Me, D_S, "Select Code_An,Code_K,Num_F,Code_An2,Code_K2,Num_F2,Isnull(Price_M,0) as Price_M from " & TableName & " Where ID_FT = " & TableCode, , "DB") Then Exit Sub

        Dim D_R
        D_R = D_S.Tables("DB")
        With D_R
            ' When no row is found, EditMode stays False, so saving inserts a new row.
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            Z_S_Anbar.z_ID = .Rows(0)("Code_AN")
            Z_S_Kala.z_ID = .Rows(0)("Code_K")
            txtNUM.Text = .Rows(0)("Num_F")
            ' Second-set IDs go through Null_Load, unlike the first set.
            Z_S_Anbar2.z_ID = RALVELIN_Public.Null_Load(.Rows(0)("Code_AN2"))
            Z_S_Kala2.z_ID = RALVELIN_Public.Null_Load(.Rows(0)("Code_K2"))
            txtNUM2.Text = Val(.Rows(0)("Num_F2"))
            Price_Vahed.z_Price = Val(.Rows(0)("Price_M"))
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim MySQL = ""
        ' The UPDATE writes every column except Price_M, which is written only when the price is
        ' visible. In the other layout the stored price is left unchanged on update and the column
        ' is left out on insert.
        If EditMode Then
            MySQL = " Update " + TableName + " Set "
            MySQL += "  Code_AN = " & Val(Z_S_Anbar.z_ID)
            MySQL += ", Code_K = " & Val(Z_S_Kala.z_ID)
            MySQL += ", Num_F = " & Val(txtNUM.Text)
            ' Second-set IDs go through Null_Save before being written.
            MySQL += ", Code_AN2 = " & RALVELIN_Public.Null_Save(Val(Z_S_Anbar2.z_ID))
            MySQL += ", Code_K2 = " & RALVELIN_Public.Null_Save(Val(Z_S_Kala2.z_ID))
            MySQL += ", Num_F2 = " & Val(txtNUM2.Text)
            If Price_Vahed.Visible Then
                MySQL += ", Price_M = " & Val(Price_Vahed.z_Price)
            End If
            MySQL += "  Where ID_FT =" & TableCode
        Else
            MySQL = "Insert into " + TableName + " (Code_An,Code_K,Num_F,Code_An2,Code_K2,Num_F2" & IIf(Price_Vahed.Visible, ",Price_M", "") & ") values("
            MySQL += " " & Val(Z_S_Anbar.z_ID)
            MySQL += ", " & Val(Z_S_Kala.z_ID)
            MySQL += ", " & Val(txtNUM.Text)
            MySQL += ", " & RALVELIN_Public.Null_Save(Val(Z_S_Anbar2.z_ID))
            MySQL += ", " & RALVELIN_Public.Null_Save(Val(Z_S_Kala2.z_ID))
            MySQL += ", " & Val(txtNUM2.Text)
            If Price_Vahed.Visible Then MySQL += "," & Val(Price_Vahed.z_Price)
            MySQL += ")"
        End If

        ' If the command fails, the form keeps its values so the user can try again.
        If Not E_Data.Sql_Command(Me, MySQL) Then Exit Function
        Empty()
        Meform.Sma()
        Exit Function
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
    Private Sub Empty()
        Z_S_Kala.Clear()
        Z_S_Kala2.Clear()

        Z_S_Anbar.Clear()
        Z_S_Anbar2.Clear()
        Price_Vahed.Clear()
        txtNUM.Clear()
        txtNUM2.Clear()
        Me.lblVahed.Text = ""
        Me.lblVahed2.Text = ""
        ' After this reset, the next save inserts.
        Me.TableCode = 0
        EditMode = False
    End Sub


    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Returns when the button is hidden or disabled, so calling this public handler from code
        ' follows the button's state.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Z_S_Anbar.Text = Nothing Then
            E_Error.EmptyError(Z_S_Anbar, Z_S_Anbar.z_Caption)
            Exit Sub
        End If
        If Z_S_Kala.Text = Nothing Then
            E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption)
            Exit Sub
        End If
        If Val(txtNUM.Text) <= 0 Then
            E_Error.EmptyError(txtNUM, " مقدار")
            Exit Sub
        End If

        If Price_Vahed.Visible Then
            If Val(Price_Vahed.z_Price) <= 0 Then
                E_Error.EmptyError(Price_Vahed, lbl_Price.Text)
                Exit Sub
            End If

        End If
        ' The second set is checked only when visible. An ID of 0 leaves it optional; once
        ' Z_S_Anbar2 has an ID, Z_S_Kala2 text and a positive txtNUM2 are required.
        If Z_S_Anbar2.Visible Then
            If Z_S_Anbar2.z_ID > 0 And Z_S_Anbar2.Text = Nothing Then
                E_Error.EmptyError(Z_S_Anbar2, Z_S_Anbar2.z_Caption)
                Exit Sub
            ElseIf Z_S_Kala2.z_ID > 0 And Z_S_Kala2.Text = Nothing Then
                E_Error.EmptyError(Z_S_Kala2, Z_S_Kala2.z_Caption)
                Exit Sub
            ElseIf Z_S_Anbar2.z_ID > 0 Then
                If Z_S_Anbar2.Text = Nothing Then
                    E_Error.EmptyError(Z_S_Anbar2, Z_S_Anbar2.z_Caption)
                    Exit Sub
                ElseIf Z_S_Kala2.Text = Nothing Then
                    E_Error.EmptyError(Z_S_Kala2, Z_S_Kala2.z_Caption)
                    Exit Sub
                ElseIf Val(txtNUM2.Text) <= 0 Then
                    E_Error.EmptyError(txtNUM2, " مقدار")
                    Exit Sub
                End If
            End If
        End If
        ' Num_H totals Num_F+Num_F2 for this item across other rows of the table, leaving out the
        ' current ID_FT so an edit does not count itself. Num_HD totals the same for A_Tolid_DTL
        ' rows with Code_T = cCode_F. For example, 10 and 4 pass 6 to Mdl_A_Mojodi.
        Dim Num_H As Double = E_Data.Find_Data(Me, "Select Isnull(Sum(Num_F+Num_F2),0) from " & TableName & " Where Code_K = " & Val(Z_S_Kala.z_ID) & " AND ID_FT <> " & Val(TableCode))
        Dim Num_HD As Double = E_Data.Find_Data(Me, "Select Isnull(Sum(Num_F+Num_F2),0) from A_Tolid_DTL Where Code_K = " & Val(Z_S_Kala.z_ID) & " AND Code_T = " & cCode_F)

        ' If the check fails, focus goes back to the quantity and nothing is saved.
        If Not Mdl_A_Mojodi(Me, Val(txtNUM.Text), Num_H - Num_HD, Val(Z_S_Kala.z_ID), Z_S_Anbar.z_ID, 0, cDate_F, True) Then
            txtNUM.Focus()
            Exit Sub
        End If
        S_Data()
        ' Focus returns to the first warehouse so the next entry can start.
        Z_S_Anbar.Focus()

    End Sub

End Class
