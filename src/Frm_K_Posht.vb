' Edits one K_Poshtiban record and keeps the accounting voucher it belongs to (a K_Sanad header
' with its K_SSanad lines) in step with it. When the form loads with a positive TableCode, L_data
' fills the fields from that record and sets EditMode and Code_KS. With no TableCode, the form
' proposes a new number and today's date. CmdSave_Click validates the fields and then calls
' S_Data. S_Data builds the INSERT or UPDATE SQL from EditMode and Code_KS and submits all the
' statements in a single K_Sanad_Save_Trans call.
Imports RALVELIN.Tools
Public Class Frm_K_Posht
    ''' <summary>
    ''' Set by the caller before the form is shown. Zero means a new record, and a positive value is
    ''' the existing Code_PS. It is also the key in the duplicate check and in the Update's Where
    ''' clause.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only L_data sets this to True, and only when the row is found. Otherwise S_Data inserts.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' The voucher key that L_data loads or that S_Data allocates. The Sanad rows and the
    ''' K_Poshtiban row are all tied to this value.
    ''' </summary>
    Private Code_KS As Long
    Public Sub New()
        InitializeComponent()

        Dim z As Z_SH
        z = Z_SH_Shobe
        ' The branch selector goes through a local variable and is assigned back. This runs before
        ' Load, so it is prepared before L_data sets its z_ID.
        Call Shobe_Load(z)
        Z_SH_Shobe = z

    End Sub
    ''' <summary>
    ''' A positive TableCode loads the existing row. Otherwise the date defaults to MeDate and the
    ''' next Code_PS is proposed.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            Z_Date2.Text = MeDate
            Me.txtCode.Text = E_Data.Max_Data(Me, "K_Poshtiban", "Code_PS", 1)
        End If
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' CmdSave_Click is Public, so this guard stops saving when the button is hidden or
        ' disabled, even if the method is called directly.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' In branch mode, a new record takes a freshly computed number at save time and overwrites
        ' whatever was typed.
        If Mdls_Sarresid.IS_Shobe = True Then
            If TableCode = 0 Then
                txtCode.Text = E_Data.Max_Data(Me, "K_Poshtiban", "Code_PS", 1)
            End If
        End If
        If Mdls_Sanad.Mdl_Sanad_Date(Me.Z_Date2.Text) = False Then Exit Sub

        ' The checks run in order and report only the first failure. For example, a zero code with
        ' an empty Z_SH1 reports only the code.
        If Val(Me.txtCode.Text) = 0 Then
            E_Error.EmptyError(Me.txtCode, Me.Label2.Text, "")
        ElseIf Me.Z_SH1.Text = Nothing Then
            E_Error.EmptyError(Me.Z_SH1, Me.Z_SH1.z_Caption, "")
        ElseIf Me.Z_SH2.Text = Nothing Then
            E_Error.EmptyError(Me.Z_SH2, Me.Z_SH2.z_Caption, "")
        ElseIf z_Price1.z_Price < 1 Then
            E_Error.EmptyError(z_Price1, Me.Label6.Text, "")
        Else
            If Z_SH_Shobe.Check_Validate = False Then Exit Sub
            Call S_Data()
            Me.txtCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all inputs. Only txtCode gets the digit filter. Enter moves focus down
    ''' the field chain, but it stays on the price and on both accounts until they hold a value.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtCode.KeyPress, Z_Date2.Z_KeyLost, z_Price1.Z_KeyLost, _
     txt_Babat.KeyPress, Z_SH1.Z_KeyLost, Z_SH2.Z_KeyLost

        If sender.Name = Me.txtCode.Name Then
            MDL_Num_Adad(e, "")

        End If
        If e.KeyChar = ChrW(13) Then
            Select Case sender.Name
                Case Me.txtCode.Name
                    Z_Date2.Focus()
                Case Me.Z_Date2.Name
                    z_Price1.Focus()
                Case Me.z_Price1.Name
                    If sender.z_Price > 0 Then Me.Z_SH1.Focus()
                Case Me.Z_SH1.Name
                    If sender.Text <> "" Then Me.Z_SH2.Focus()
                Case Me.Z_SH2.Name
                    If sender.Text <> "" Then Me.txt_Babat.Focus()
                Case Me.txt_Babat.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Errors jump to L0 and are reported. A missing row returns silently with EditMode still
    ''' False.
    ''' </summary>
    Public Sub L_data()
        On Error GoTo L0
        Dim DB As New Data.DataSet
        If E_Data.Open_Data(Me, DB, "Select * from K_Poshtiban Where Code_PS = " & TableCode, , "DB") = False Then
            Exit Sub
        End If
        Dim BS As DataTable = DB.Tables("DB")
        If BS.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' The first column is read as the record number.
        Me.txtCode.Text = BS.Rows(0).Item(0).ToString
        Me.Z_Date2.Text = BS.Rows(0).Item("Date_PS").ToString
        Me.z_Price1.z_Price = BS.Rows(0).Item("Price").ToString
        Me.Z_SH1.z_ID = BS.Rows(0).Item("Code_HB").ToString
        Me.Z_SH2.z_ID = BS.Rows(0).Item("Code_HB2").ToString
        Me.txt_Babat.Text = BS.Rows(0).Item("Babat").ToString
        Me.Z_Price2.z_Price = BS.Rows(0).Item("Price_K").ToString
        Code_KS = Val(BS.Rows(0).Item("Code_KS"))
        ' Code_Shobe goes through Null_Load because it is read without ToString.
        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(BS.Rows(0).Item("Code_Shobe"))
        BS = Nothing

        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    ''' <summary>
    ''' Returns True only after the transaction call succeeds. Every early exit leaves the default
    ''' False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim StrK_Sanad As String = ""
        Dim StrK_Posht As String = ""
        Dim StrK_S_Sanad_sanad As String = ""
        Dim STR_Sharh As String = ""
        Dim StrK_S_Sanad_Del As String = ""
        Dim strk_s_sanad_shomareband1 As String = ""
        Dim Code_H As Long = 0
        Dim Code_SF As String = ""
        Dim Code_H_K As Long = 0
        Dim Code_SF_K As String = ""
        Dim Code_H_H As Long = 0
        Dim Code_SF_H As String = ""
        ' The row being edited is excluded from the duplicate check. For example, editing 15 and
        ' keeping 15 passes, but changing it to an existing 16 is rejected. For a new record
        ' TableCode is 0, so any match fails.
        If E_Data.Find_Data(Me, "Select Code_PS From K_Poshtiban Where Code_PS = " & Val(Me.txtCode.Text) & " And Code_PS <> " & Val(TableCode)) Is Nothing = False Then
            E_Error.MDL_MsgBox("شماره فيش واريزي شما تكراري است", 1, Me.Text)
            Me.txtCode.Focus()
            Exit Function
        End If

        ' The Z_SH1 bank row supplies the codes for the main credit line and for the fee line. The
        ' Z_SH2 row supplies the codes for the second debit line.
        Code_SF = E_Data.Find_Dual_Data(Me, "SELECT Code_H_MJ, Code_SF_MJ FROM K_HBank Where Code_HB =" & Val(Me.Z_SH1.z_ID), Code_H)
        Code_SF_K = E_Data.Find_Dual_Data(Me, "SELECT Code_H_K, Code_SF_K FROM K_HBank Where Code_HB =" & Val(Me.Z_SH1.z_ID), Code_H_K)
        Code_SF_H = E_Data.Find_Dual_Data(Me, "SELECT Code_H_MJ, Code_SF_MJ FROM K_HBank Where Code_HB =" & Val(Me.Z_SH2.z_ID), Code_H_H)

        ' A fee needs an account to post to, so the save stops when Z_SH1's fee code is zero.
        If Val(Code_SF_K) = 0 And Z_Price2.z_Price > 0 Then
            E_Error.MDL_MsgBox("کارمزد بانکی برای این حساب تنظیم نشده است")
            Exit Function
        End If

        ' The description is built from the K_Setting template by replacing its @…@ placeholders
        ' with the current field values.
        STR_Sharh = E_Data.Find_Data(Me, "Select Sharh_P_Posht From K_Setting")

        STR_Sharh = Replace(STR_Sharh, "@CODE@", txtCode.Text)
        STR_Sharh = Replace(STR_Sharh, "@BABAT@", txt_Babat.Text)
        STR_Sharh = Replace(STR_Sharh, "@DATE_S@", Z_Date2.Text)
        STR_Sharh = Replace(STR_Sharh, "@BANK@", Z_SH1.Text)
        STR_Sharh = Replace(STR_Sharh, "@HESAB@", Z_SH2.Text)
        STR_Sharh &= " "

        ' Editing rewrites the existing voucher Code_KS. It also updates the row found by the old
        ' TableCode, so the number itself can change.
        If EditMode = True Then
            StrK_Sanad = "  Update K_Sanad Set "
            StrK_Sanad &= " Code_PS = " & Val(txtCode.Text) & " "
            StrK_Sanad &= " ,Date_KS ='" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Sanad &= " ,Date_KV ='" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Sanad &= " ,Sharh_KS ='" & Replace(STR_Sharh, "'", "''") & "' "
            StrK_Sanad &= " ,Code_User= " & RALVELIN_User.z_User.Code_User & " "
            StrK_Sanad &= " ,BGN = " & 1 & " "
            StrK_Sanad &= " ,Code_K_Noe = " & 32 & " "
            StrK_Sanad &= " ,ID_Sys= " & ID_SYS & " "
            StrK_Sanad &= " Where Code_KS = " & Code_KS

            StrK_Posht = " Update K_Poshtiban Set "
            StrK_Posht &= "  Code_PS =  " & Val(txtCode.Text)
            StrK_Posht &= " ,Date_PS = '" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Posht &= " ,Price =  " & z_Price1.z_Price
            StrK_Posht &= " ,Code_HB =  " & Val(Z_SH1.z_ID)
            StrK_Posht &= " ,Code_HB2 =  " & Val(Z_SH2.z_ID)
            StrK_Posht &= " ,Babat = '" & Replace(txt_Babat.Text, "'", "''") & "' "
            StrK_Posht &= " ,BGN = 1 "
            StrK_Posht &= " ,Code_KS =  " & Code_KS
            StrK_Posht &= " ,Price_K =  " & Z_Price2.z_Price
            StrK_Posht &= ",Code_Shobe = " & Z_SH_Shobe.Null_String
            StrK_Posht &= " Where Code_PS = " & TableCode

        Else
            ' A new record gets the next voucher key. The same value is stored as Code_GKS.
            Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS")

            StrK_Sanad = "INSERT INTO K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            StrK_Sanad &= " VALUES( "
            StrK_Sanad &= Code_KS
            StrK_Sanad &= ",'" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Sanad &= ",'" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Sanad &= ",'" & Replace(STR_Sharh, "'", "''") & "' "
            StrK_Sanad &= ", " & RALVELIN_User.z_User.Code_User & " "
            StrK_Sanad &= ", " & 1 & " "
            StrK_Sanad &= ", " & 32 & " "
            StrK_Sanad &= ", " & ID_SYS & " "
            StrK_Sanad &= ", " & Code_KS
            StrK_Sanad &= "," & Z_SH_Shobe.Null_String
            StrK_Sanad &= ")"


            StrK_Posht = " Insert Into K_Poshtiban (Code_PS,Date_PS,Price,Price_K,Code_HB,Code_HB2,Babat,BGN,Code_KS,Code_Shobe) Values "
            StrK_Posht &= " (   " & Val(txtCode.Text)
            StrK_Posht &= " , '" & Replace(Z_Date2.Text, "'", "''") & "' "
            StrK_Posht &= " ,  " & z_Price1.z_Price
            StrK_Posht &= " ,  " & Z_Price2.z_Price
            StrK_Posht &= " ,  " & Val(Z_SH1.z_ID)
            StrK_Posht &= " ,  " & Val(Z_SH2.z_ID)
            StrK_Posht &= " , '" & Replace(txt_Babat.Text, "'", "''") & "' "
            StrK_Posht &= " , 1"
            StrK_Posht &= " ,  " & Code_KS
            StrK_Posht &= ",   " & Z_SH_Shobe.Null_String

            StrK_Posht &= ")"
        End If
        ' This runs in both modes and stores the current number on the voucher. That matters for
        ' inserts, because the K_Sanad INSERT does not set Code_PS.
        StrK_S_Sanad_Del = ("Update K_Sanad Set Code_PS =" & Val(txtCode.Text) & " Where Code_KS =" & Code_KS)
        ' Old lines are deleted first, so saving an edit replaces the lines rather than adding to
        ' them.
        strk_s_sanad_shomareband1 = "Delete From K_SSanad Where Code_KS= " & Code_KS

        ' The lines balance. For example, a price of 1,000,000 with a fee of 5,000 gives a
        ' 1,005,000 credit against debits of 5,000 and 1,000,000. With no fee, only two lines are
        ' written.
        StrK_S_Sanad_sanad = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_SF, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_H) & ", '" & Replace(txt_Babat.Text, "'", "''") & "', " & 0 & ", " & z_Price1.z_Price + Z_Price2.z_Price & ",1 ,1) "
        If Z_Price2.z_Price > 0 Then
            StrK_S_Sanad_sanad &= vbNewLine & "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_SF_K, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_H_K) & ", 'کارمزد " & Replace(txt_Babat.Text, "'", "''") & "', " & Z_Price2.z_Price & ", " & 0 & ",1 ,1) "
        End If
        StrK_S_Sanad_sanad &= vbNewLine & "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_SF_H, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_H_H) & ", '" & Replace(txt_Babat.Text, "'", "''") & "', " & z_Price1.z_Price & ", " & 0 & ",1 ,1) "

        ' The statements are passed in order, header before lines. On failure the function returns
        ' False and the form stays open.
        If mdls_Khazaneh.K_Sanad_Save_Trans(Me, Code_KS, Z_Date2.Text, _
        New String() {StrK_Sanad, StrK_Posht, StrK_S_Sanad_Del, strk_s_sanad_shomareband1, StrK_S_Sanad_sanad}, Z_SH_Shobe.z_ID) = False Then Exit Function

        Code_KS = Nothing
        RALVELIN_Public.User_Log(4, Me.txtCode.Text, Me.Text)
        ' Yes tells the caller that a record was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True
        Exit Function
' Any runtime error ends up here and is shown, and the function returns False.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)

    End Function

End Class
