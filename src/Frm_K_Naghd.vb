' Edits one cash payment or cash receipt treasury voucher. Val(TableName) picks which kind, and
' that choice sets the caption, the Z_Multi1 mode and which side (Bed or Bes) the entered price
' lands on. On load, SMA creates a per-form temp table of detail lines, copying the voucher's
' existing non-master K_SSanad lines when TableCode is above zero, and L_data fills the header
' fields. Each change reruns BED_BES to refresh the debit, credit and remainder totals, and saving
' is refused while the remainder is not zero. S_Data builds six SQL statements and passes them, in
' order, to K_Sanad_Save_Trans.
Imports ESH.Data.Databank.ESQL
Imports ESH.Tools
Imports ESH.Error
Imports System.Data.SqlClient
Public Class Frm_K_Naghd
    Inherits ESH.Tools.Form
    ''' <summary>
    ''' Code_KN of the K_Naghd row being edited. Zero means a new voucher; the caller sets it before
    ''' the form loads.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Holds numeric text that Frm_Load turns into xNoe_Form with Val. fClear sets it to Nothing.
    ''' </summary>
    Public TableName As String
    ''' <summary>
    ''' Only L_data sets this, and only when the K_Naghd row is found; S_Data then builds UPDATE
    ''' statements instead of INSERTs.
    ''' </summary>
    Dim EditMode As Boolean = False
    ''' <summary>
    ''' K_Sanad key linked to this voucher. SMA looks it up for an existing record and S_Data
    ''' allocates it with Max_Data for a new one; it goes back to 0 after a successful save.
    ''' </summary>
    Dim Code_KS As Long
    Dim xNoe_Form As Z_SH.Ze_Noe_Main
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Del_Filde is given the temp table name from SMA, so that per-form table is dropped before
    ''' the adapter and dataset used to create it are disposed.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        E_Data.Sql_Command(Me, "Del_Filde '" & Z_Multi1.z_Filde_Name & "'", True)

        DB_Data.Dispose()
        DB_Adp.Dispose()
    End Sub

    Private DB_Adp As New SqlClient.SqlDataAdapter
    Private DB_Data As New DataSet

    ''' <summary>
    ''' Without Sanad_Edit permission the save button is disabled and hidden. CmdSave_Click checks
    ''' both flags, so a direct call cannot save either.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
    End Sub

    ''' <summary>
    ''' xNoe_Form must be set before SMA, which switches on it. The new path calls fClear first so
    ''' the "#K_TMP" marker makes SMA create a fresh temp table; the edit path loads detail lines in
    ''' SMA before L_data fills the header.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mdls_Khazaneh.MDL_K_Load_Sharhs(Me, txt_Babat)
        xNoe_Form = Val(TableName)
        If TableCode > 0 Then
            SMA()
            L_data()
        Else
            fClear()
            SMA()
            Z_Date_N.Text = MeDate
            txtCode.Text = E_Data.Max_Data(Me, "K_Naghd", "Code_KN", 1)
        End If
    End Sub
    Private Sub fClear()
        ' "#K_TMP" is the marker SMA checks to decide it must create a new temp table and replace
        ' this name.
        Z_Multi1.z_Filde_Name = "#K_TMP"
        TableName = Nothing

        Z_Multi1.Clear()
        txtCode.Clear()
        Z_Date_N.Text = MeDate
        z_Price1.Clear()
        Z_SH1.Clear()
        txt_Babat.Clear()
        Z_Project.Clear()
        z_Hazineh.Clear()
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure: date, code, cash box, price of at least
    ''' 1, zero remainder, then branch.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Mdl_Sanad_Date(Z_Date_N.Text) = False Then Exit Sub
        ' In branch mode a new voucher takes the next free Code_KN at save time, overwriting the
        ' number shown at load.
        If IS_Shobe And TableCode = 0 Then txtCode.Text = E_Data.Max_Data(Me, "K_Naghd", "Code_KN", 1)

        If Val(txtCode.Text) = 0 Then
            E_Error.EmptyError(txtCode, Label2.Text)
            Exit Sub
        End If
        If Z_SH1.Text = Nothing Then
            E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption)
            Exit Sub
        End If
        If z_Price1.z_Price < 1 Then
            E_Error.EmptyError(z_Price1, Label6.Text)
            Exit Sub
        End If
        ' txtMande holds the absolute Bed minus Bes from BED_BES. Any non-zero value means the
        ' detail lines do not offset the price.
        If txtMande.z_Price <> 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", ESH_Error.Noe_Msgbox.Chon, Me.Text)
            Z_Multi1.CmdSNew.Focus()
            Exit Sub
        End If
        If Z_SH_Shobe.Check_Validate = False Then Exit Sub
        S_Data()
        txtCode.Focus()
        fClear()
    End Sub
    ''' <summary>
    ''' Sets the form kind, prepares the temp table and, when editing, fills that table from the
    ''' stored voucher.
    ''' </summary>
    Public Sub SMA()
        Dim SS As String = ""
        Select Case xNoe_Form
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd
                Me.Text = "پرداخت نقد"
                Z_Multi1.z_Noe = Z_Multi.Ze_Noe_KS_Form.kPNaghd
            Case Z_SH.Ze_Noe_Main.zn_K_D_Naghd
                Me.Text = "دريافت نقد"
                Z_Multi1.z_Noe = Z_Multi.Ze_Noe_KS_Form.kDNaghd
        End Select

        If Z_Multi1.z_Filde_Name = "#K_TMP" Then
            Z_Multi1.z_Filde_Name = Mdl_TMP_Name(Me.Name, True)
            ' Columns match K_SSanad plus ID_SSP (source line id) and RowNumber, which S_Data
            ' later uses to copy lines back in order.
            Dim SSQL_Tmp As String = "CREATE TABLE  " & Z_Multi1.z_Filde_Name & " (ID_KS bigint IDENTITY(1,1) NOT NULL,	Code_KS bigint NULL,	Code_H varchar(20) NOT NULL,	Code_SF bigint NULL,	Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ,	Bed bigint NOT NULL ,	Bes bigint NOT NULL ,	Code_Pr smallint NULL,	Code_Hz smallint NULL,	BGN tinyint NOT NULL ,	ID_Sys smallint NOT NULL, ID_SSP bigint NULL,	RowNumber smallint NOT NULL) "
            If E_Data.Open_Data(Me, DB_Data, SSQL_Tmp, DB_Adp, "DB") = False Then Exit Sub
        End If

        If TableCode > 0 Then
            Code_KS = E_Data.Find_Data(Me, "Select Code_KS From K_Naghd Where Code_KN = " & TableCode)
            If Code_KS > 0 Then
                ' Only non-master lines (Is_Master = 0) are copied, because S_Data rebuilds the
                ' master line itself. ROW_NUMBER over ID_KSS numbers them 1, 2, 3 in stored order.
                If E_Data.Sql_Command(Me, "INSERT INTO " & Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad Where Is_Master = 0 And Code_KS =" & Val(Code_KS) & " Order By ID_KSS", True) = False Then Exit Sub
            End If
        End If
        TxtBed.Clear()
        TxtBes.Clear()
        txtMande.Clear()
        Z_Multi1.SMA()
        If Code_KS > 0 Then
            ' When Mdl_Sanad_Auto_Edit returns True for this Code_KS, saving stays disabled for
            ' the voucher.
            If Mdl_Sanad_Auto_Edit(Me, "Code_KS", Code_KS) Then CmdSave.Enabled = False
        End If

    End Sub

    Private Sub z_Price1_Z_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TxtBed.Z_Change, z_Price1.Z_Change, Z_Multi1.z_Changhe
        BED_BES()
    End Sub
    ''' <summary>
    ''' The price goes on the same side as in S_Data, with the detail balance on the other side.
    ''' Example receipt: price 500 and Mandeh 500 give Bed 500 and Bes 500, so txtMande is 0 and the
    ''' voucher can be saved. Payment swaps the sides.
    ''' </summary>
    Private Sub BED_BES()
        Select Case xNoe_Form
            Case Z_SH.Ze_Noe_Main.zn_K_D_Naghd
                TxtBes.z_Price = Z_Multi1.Mandeh
                TxtBed.z_Price = z_Price1.z_Price
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd
                TxtBed.z_Price = Z_Multi1.Mandeh
                TxtBes.z_Price = z_Price1.z_Price
        End Select
        txtMande.z_Price = Math.Abs((TxtBed.z_Price - TxtBes.z_Price))
        ' A positive difference takes the Bed colour; zero or negative takes the Bes colour.
        If (TxtBed.z_Price - TxtBes.z_Price) > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If

    End Sub

    ''' <summary>
    ''' Enter with non-empty text moves focus to project, then expense, then the new-line button,
    ''' whichever is enabled first. TextBox_KeyPress repeats this same rule.
    ''' </summary>
    Private Sub txt_Babat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Babat.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If sender.text = "" Then Exit Sub
        If Mdls_Sanad.MDL_IS_Project(Me) Then
            Z_Project.Focus()
        ElseIf Mdls_Sanad.MDL_IS_Hazineh(Me) Then
            z_Hazineh.Focus()
        Else
            Z_Multi1.CmdSNew.Focus()
        End If

    End Sub

    ''' <summary>
    ''' One handler serves several controls, dispatching on sender.Name. Only txtCode gets key
    ''' filtering through MDL_Num_Adad. Enter moves focus forward field by field, but stays put
    ''' while the price is not positive or the cash box is empty.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles z_Price1.Z_KeyLost, z_Hazineh.Z_KeyLost, Z_Project.Z_KeyLost, Z_SH1.Z_KeyLost, Z_Date_N.Z_KeyLost, txtCode.KeyPress, txt_Babat.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                MDL_Num_Adad(e)
        End Select

        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name
                Z_Date_N.Focus()
            Case Z_Date_N.Name
                z_Price1.Focus()
            Case z_Price1.Name
                If Not z_Price1.z_Price > 0 Then Exit Sub
                Z_SH1.Focus()

            Case Z_SH1.Name
                If Not Z_SH1.Text = "" Then txt_Babat.Focus()

            Case txt_Babat.Name
                If sender.text = "" Then Exit Sub
                If Mdls_Sanad.MDL_IS_Project(Me) Then
                    Z_Project.Focus()
                ElseIf Mdls_Sanad.MDL_IS_Hazineh(Me) Then
                    z_Hazineh.Focus()
                Else
                    Z_Multi1.CmdSNew.Focus()
                End If
            Case Z_Project.Name
                If Mdls_Sanad.MDL_IS_Hazineh(Me) Then
                    z_Hazineh.Focus()
                Else
                    Z_Multi1.CmdSNew.Focus()
                End If

            Case z_Hazineh.Name
                Z_Multi1.CmdSNew.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reads the K_Naghd row for TableCode into the header controls, then calls BED_BES so the
    ''' totals match the loaded price. Any runtime error jumps to L0 and is reported through
    ''' Error_Box.
    ''' </summary>
    Public Sub L_data()
        On Error GoTo L0
        Dim DT As New DataSet
        If E_Data.Open_Data(Me, DT, "Select * from K_Naghd Where Code_KN = " & TableCode, Nothing) = False Then Exit Sub
        Dim Tb As DataTable
        Tb = DT.Tables("DB")
        If Tb.Rows.Count = 0 Then Exit Sub
        EditMode = True

        ' Item(0) is the first column returned by "Select *".
        txtCode.Text = Tb.Rows(0).Item(0).ToString
        Z_Date_N.Text = Tb.Rows(0).Item("Date_KN").ToString
        z_Price1.z_Price = Tb.Rows(0).Item("Price").ToString
        Z_SH1.z_ID = Tb.Rows(0).Item("Code_HS").ToString
        txt_Babat.Text = Tb.Rows(0).Item("Babat").ToString
        ' Nullable columns go through Null_Load before being assigned as IDs.
        Z_Project.z_ID = ESH_Public.Null_Load(Tb.Rows(0).Item("Code_Pr"))
        z_Hazineh.z_ID = ESH_Public.Null_Load(Tb.Rows(0).Item("Code_Hz"))
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(Tb.Rows(0).Item("Code_Shobe"))
        Tb = Nothing
        BED_BES()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    ''' <summary>
    ''' Returns True only after K_Sanad_Save_Trans succeeds. Every early exit, and the error path
    ''' through L0, leaves the default False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SS As String = ""
        Dim SS_Master As String = ""
        Dim SSK_N As String = ""
        Dim SSS_Delete As String = ""
        Dim SSS_Minus As String = ""
        Dim SSS_Master As String = ""
        Dim SSS As String = ""
        Dim Code_H_SMJ As Long = 0
        Dim Code_SF_SMJ As String = ""

        Dim SS_Bed As Double = 0
        Dim SS_Bes As Double = 0

        ' Rejects a Code_KN that another record already uses. The current record is excluded
        ' through TableCode; for a new voucher TableCode is 0, so any match counts.
        If Not E_Data.Find_Data(Me, "Select Code_KN From K_Naghd Where Code_KN = " & Val(txtCode.Text) & " And Code_KN <> " & Val(TableCode)) = Nothing Then
            E_Error.MDL_MsgBox("شماره رسيد ورودي شما تكراري است", ESH_Error.Noe_Msgbox.Monaf, Me.Text)
            txtCode.Focus()
            Exit Function
        End If

        ' Reads the account pair tied to the chosen cash box; S_Data uses it only for the master
        ' line.
        Code_SF_SMJ = E_Data.Find_Dual_Data(Me, "SELECT Code_H_SMJ, Code_SF_SMJ FROM K_Sandogh Where Code_HS =" & Val(Z_SH1.z_ID), Code_H_SMJ)

        ' A payment puts the price on the master line's Bes, a receipt on its Bed. The lines
        ' copied from the temp table must offset it.
        Select Case xNoe_Form
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd
                SSS = E_Data.Find_Data(Me, "Select Sharh_P_Naghd From K_Setting")
                SS_Bes = z_Price1.z_Price
                SS_Bed = 0
            Case Z_SH.Ze_Noe_Main.zn_K_D_Naghd
                SSS = E_Data.Find_Data(Me, "Select Sharh_D_Naghd From K_Setting")
                SS_Bes = 0
                SS_Bed = z_Price1.z_Price
        End Select
        ' Fills the description template from K_Setting with the form's values, then doubles
        ' single quotes so it can sit inside an SQL literal.
        SSS = Replace(SSS, "@CODE@", txtCode.Text)
        SSS = Replace(SSS, "@BABAT@", txt_Babat.Text)
        SSS = Replace(SSS, "@DATE_S@", Z_Date_N.Text)
        SSS = Replace(SSS, "@SANDOGH@", Z_SH1.Text)
        SSS &= " "
        SSS = Replace(SSS, "'", "''")
        Dim Babat_SQL As String = Replace(txt_Babat.Text, "'", "''")
        Dim Date_SQL As String = Replace(Z_Date_N.Text, "'", "''")
        ' Editing updates K_Sanad by Code_KS and K_Naghd by the old TableCode, so a changed
        ' txtCode renumbers the record. A new voucher allocates Code_KS and also stores it as
        ' Code_GKS.
        If EditMode Then
            SS = "  Update K_Sanad Set "
            SS &= " Code_KN = " & Val(txtCode.Text) & " "
            SS &= " ,Date_KS ='" & Date_SQL & "' "
            SS &= " ,Date_KV ='" & Date_SQL & "' "
            SS &= " ,Sharh_KS ='" & SSS & "' "
            SS &= " ,Code_User= " & ESH_User.z_User.Code_User & " "
            SS &= " ,BGN = " & 1 & " "
            SS &= " ,Code_K_Noe = " & xNoe_Form & " "
            SS &= " ,ID_Sys= " & ID_SYS & " "
            SS &= " Where Code_KS = " & Code_KS

            SSK_N = " Update K_Naghd Set "
            SSK_N &= "  Code_KN =  " & Val(txtCode.Text)
            SSK_N &= " ,Date_KN = '" & Date_SQL & "' "
            SSK_N &= " ,Price =  " & z_Price1.z_Price
            SSK_N &= " ,Code_HS =  " & Val(Z_SH1.z_ID)
            SSK_N &= " ,Code_Pr =  " & ESH_Public.Null_Save(Val(Z_Project.z_ID))
            SSK_N &= " ,Code_Hz =  " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID))
            SSK_N &= " ,Babat = '" & Babat_SQL & "' "
            SSK_N &= " ,BGN = 1 "
            SSK_N &= " ,Code_K_Noe = " & xNoe_Form
            SSK_N &= " ,Code_KS =  " & Code_KS
            SSK_N &= " ,Code_Shobe = " & Z_SH_Shobe.Null_String
            SSK_N &= " Where Code_KN = " & TableCode
        Else
            Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
            SS = "INSERT INTO K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            SS &= " VALUES( "
            SS &= Code_KS
            SS &= ",'" & Date_SQL & "' "
            SS &= ",'" & Date_SQL & "' "
            SS &= ",'" & SSS & "' "
            SS &= ", " & ESH_User.z_User.Code_User & " "
            SS &= ", " & 1 & " "
            SS &= ", " & xNoe_Form & " "
            SS &= ", " & ID_SYS & " "
            SS &= ", " & Code_KS
            SS &= "," & Z_SH_Shobe.Null_String
            SS &= ")"

            SSK_N = " Insert Into K_Naghd (Code_KN,Date_KN,Price,Code_HS,Code_Pr,Code_Hz,Babat,BGN,Code_K_Noe,Code_KS,Code_Shobe) Values "
            SSK_N &= " (   " & Val(txtCode.Text)
            SSK_N &= " , '" & Date_SQL & "' "
            SSK_N &= " ,  " & z_Price1.z_Price
            SSK_N &= " ,  " & Val(Z_SH1.z_ID)
            SSK_N &= " ,  " & ESH_Public.Null_Save(Val(Z_Project.z_ID))
            SSK_N &= " ,  " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID))
            SSK_N &= " , '" & Babat_SQL & "' "
            SSK_N &= " , 1 "
            SSK_N &= " , " & xNoe_Form
            SSK_N &= " ,  " & Code_KS
            SSK_N &= " ,  " & Z_SH_Shobe.Null_String
            SSK_N &= ")"
        End If
        ' The K_Sanad INSERT has no Code_KN column, so this statement writes it for both paths.
        SSS_Minus = "Update K_Sanad Set Code_KN =" & Val(txtCode.Text) & " Where Code_KS =" & Code_KS
        ' The delete must come before the two inserts. Otherwise a re-save would keep the old
        ' lines next to the new ones.
        SSS_Delete = "Delete From K_SSanad Where Code_KS= " & Code_KS
        SSS_Master = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_SF_SMJ, "'", "''") & "', " & ESH_Public.Null_Save(Code_H_SMJ) & ", '" & Babat_SQL & "', " & SS_Bed & ", " & SS_Bes & ", " & ESH_Public.Null_Save(Val(Z_Project.z_ID)) & ", " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID)) & ",  1 ,1) "
        ' Detail lines are copied from the temp table in ROWNUMBER order under the same Code_KS,
        ' without Is_Master.
        SSS = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN) Select " & Code_KS & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz,  BGN From " & Z_Multi1.z_Filde_Name & " Order By ROWNUMBER"

        ' On failure the function leaves before the autocomplete, SMS, reset and log steps, and
        ' Code_KS keeps its value.
        If mdls_Khazaneh.K_Sanad_Save_Trans(Me, Code_KS, Z_Date_N.Text, New String() {SS, SSK_N, SSS_Minus, SSS_Delete, SSS_Master, SSS}, Z_SH_Shobe.z_ID) = False Then Exit Function
        ' The description is added to K_Sharh_Sanad so txt_Babat autocomplete offers it later.
        K_Sharh_Sanad.Add(txt_Babat.Text)
        txt_Babat.AutoCompleteCustomSource = K_Sharh_Sanad

        Select Case xNoe_Form
            Case Z_SH.Ze_Noe_Main.zn_K_D_Naghd
                mdls_Khazaneh.Mdl_K_SMS(Me, "DN", Code_KS, Val(txtCode.Text), Z_Date_N.Text)
            Case Z_SH.Ze_Noe_Main.zn_K_P_Naghd
                mdls_Khazaneh.Mdl_K_SMS(Me, "PN", Code_KS, Val(txtCode.Text), Z_Date_N.Text)
        End Select


        ' Reset so the next new voucher allocates a fresh K_Sanad key. DialogResult Yes tells the
        ' caller a save happened.
        Code_KS = 0
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.ed, txtCode.Text, Me.Text)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)

    End Function


    ''' <summary>
    ''' Passes the current price and description to Z_Multi1 before it opens a new detail line.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Z_Multi1.z_tmp_Price = z_Price1.z_Price
        Z_Multi1.z_tmp_Matn = txt_Babat.Text
    End Sub

End Class
