' Edits one check record in K_V_Check together with its accounting entry in K_Sanad and that
' entry's lines in K_SSanad. On load, SMA creates a per-form temporary SQL table, stores its name
' in Z_Multi1.z_Filde_Name, and, when an existing record is opened, copies that entry's non-master
' lines into it; L_data then fills the controls from the record. BED_BES keeps a running
' difference between the entered price and Z_Multi1.Mandeh, and saving is refused until that
' difference is zero. CmdSave_Click validates the fields, then S_Data builds six SQL statements
' and hands them together to K_Sanad_Save_Trans. CmdSelect_Click pre-fills a new record from the
' latest saved one.
Imports System.Data.SqlClient
Public Class Frm_K_V_Check
    ''' <summary>
    ''' Code_VC of the record being edited; zero opens the form for a new record, and Frm_Load
    ''' branches on it.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data once the record is found; S_Data uses it to choose the Update statements
    ''' over the Insert statements.
    ''' </summary>
    Dim EditMode As Boolean = False
    ''' <summary>
    ''' Key of the linked K_Sanad entry. SMA reads it from the opened record, S_Data assigns a new
    ''' one for inserts, and all six save statements use it.
    ''' </summary>
    Private Code_KS As Long

    ''' <summary>
    ''' Closing is handed to Mdl_FrmClosing with this form.
    ''' </summary>
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Sends Del_Filde with the temporary table name, then disposes the dataset and adapter used to
    ''' create that table.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        E_Data.Sql_Command(Me, "Del_Filde '" & Z_Multi1.z_Filde_Name & "'", True, "", Nothing)
        DB_Data.Dispose()
        DB_Adp.Dispose()
    End Sub
    ''' <summary>
    ''' Used only by SMA's Open_Data call that runs the CREATE TABLE, and disposed on exit.
    ''' </summary>
    Private DB_Adp As New SqlDataAdapter
    Private DB_Data As New DataSet

    ''' <summary>
    ''' A user without Sanad_Edit gets a message and the save button is hidden and disabled;
    ''' CmdSave_Click tests both flags, so a direct call to it also does nothing. Shobe_Load then
    ''' fills the branch selector.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید", MsgBoxStyle.OkOnly, "", Nothing)
            CmdSave.Enabled = (False)
            CmdSave.Visible = (False)
        End If
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)

    End Sub
    ''' <summary>
    ''' SMA runs in both branches because the temporary table must exist before Z_Multi1 is used.
    ''' For an existing record, L_data runs after SMA so its final BED_BES sees the copied lines.
    ''' Setting ComB_Noe to index 0 fires its change handler, which enables the due-date field.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mdls_Khazaneh.MDL_K_Load_Sharhs(Me, txt_Babat)
        ComB_Noe.SelectedIndex = 0
        If TableCode > 0 Then
            SMA()
            L_data()
        Else
            SMA()
            txt_Atf.Text = E_Data.Max_Data(Me, "K_V_Check", "ATF", 1)
            txtCode.Text = E_Data.Max_Data(Me, "K_V_Check", "Code_VC", 1)
            Z_Date_SR.Text = MeDate
            Z_Date_TH.Text = MeDate
        End If
    End Sub
    ''' <summary>
    ''' Each check that fails reports or focuses the offending control and exits before S_Data, so
    ''' nothing is written.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' For a new record under IS_Shobe the code is fetched again from Max_Data just before
        ' saving, replacing the value shown since load.
        If IS_Shobe And TableCode = 0 Then txtCode.Text = E_Data.Max_Data(Me, "K_V_Check", "Code_VC", 1)
        If Not Mdl_Sanad_Date(Z_Date_TH.Text) Then Exit Sub
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Val(txt_Hesab.Text) = 0 Then
            E_Error.EmptyError(txt_Hesab, Label7.Text, "")
            Exit Sub
        End If
        If Z_Bank.Text = Nothing Then
            E_Error.EmptyError(Z_Bank, Z_Bank.z_Caption, "")
            Exit Sub
        End If
        If Not txt_Serial.Check_Validate(Nothing) Then Exit Sub
        If Z_Sandogh.Text = Nothing Then
            E_Error.EmptyError(Z_Sandogh, Z_Sandogh.z_Caption, "")
            Exit Sub
        End If
        ' The price must be at least 1; zero and negative amounts are rejected.
        If z_Price1.z_Price < 1 Then
            E_Error.EmptyError(z_Price1, Label6.Text, "")
            Exit Sub
        End If

        ' txtMande holds the absolute difference from BED_BES, so any non-zero value means the
        ' lines do not add up to the price.
        If txtMande.z_Price <> 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", MsgBoxStyle.AbortRetryIgnore, Me.Text, Nothing)
            Z_Multi1.CmdSNew.Focus()
            Exit Sub
        End If
        If Not Z_SH_Shobe.Check_Validate Then Exit Sub
        S_Data()
        txt_Hesab.Focus()
    End Sub


    ''' <summary>
    ''' Creates the temporary line table. Its columns match the K_SSanad columns that SQL6 in S_Data
    ''' copies back. ID_KS is an identity, and RowNumber keeps the line order.
    ''' </summary>
    Public Sub SMA()
        Dim Fi As String = ""
        Z_Multi1.z_Filde_Name = Mdl_TMP_Name(Name, True)

        Dim ST As String
        ST = "CREATE TABLE  " & Z_Multi1.z_Filde_Name & _
        " (ID_KS bigint IDENTITY(1,1) NOT NULL," & _
        "	Code_KS bigint NULL," & _
        "	Code_H varchar(20) NOT NULL," & _
        "	Code_SF bigint NULL," & _
        "	Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ," & _
        "	Bed bigint NOT NULL ," & _
        "	Bes bigint NOT NULL ," & _
        "	Code_Pr smallint NULL," & _
        "	Code_Hz smallint NULL," & _
        "	BGN tinyint NOT NULL ," & _
        "	ID_Sys smallint NOT NULL," & _
        " ID_SSP bigint NULL," & _
        "	RowNumber smallint NOT NULL)" & _
        " "

        ' If the table cannot be created, no lines are loaded and Z_Multi1.SMA is not called.
        If Not E_Data.Open_Data(Me, DB_Data, ST, DB_Adp, "DB") Then
            Exit Sub
        End If
        If TableCode > 0 Then
            ' Looks up the entry key from the opened check record.
            Code_KS = E_Data.Find_Data(Me, "Select Code_KS From K_V_Check Where Code_VC = " & TableCode)
            If Code_KS > 0 Then
                ' Copies only lines with Is_Master = 0, because the check's own line is written
                ' again by SQL5 on every save. ROW_NUMBER over ID_KSS numbers the lines in their
                ' stored order; ID_KSS 57, 60 and 61 become RowNumber 1, 2 and 3. SQL6 later
                ' reinserts them by that number, and ID_SSP keeps the source ID_KSS.
                If Not E_Data.Sql_Command(Me, _
                                      "INSERT INTO " & Z_Multi1.z_Filde_Name & _
                                      " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber)" & _
                                       " Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS," & _
                                       "ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER'" & _
                                        " From K_SSanad Where Is_Master = 0 And" & _
                                        " Code_KS =" & Val(Code_KS) & _
                                        " Order By ID_KSS", True, "", Nothing) Then Exit Sub

            End If
        End If

        ' Totals are cleared before Z_Multi1.SMA reloads the lines and raises new change events.
        TxtBed.Clear()
        TxtBes.Clear()
        txtMande.Clear()

        Z_Multi1.SMA()
        If Code_KS > 0 Then
            ' When Mdl_Sanad_Auto_Edit returns true for this entry, saving is disabled even for
            ' users allowed to edit.
            If Mdl_Sanad_Auto_Edit(Me, "Code_KS", Code_KS) Then CmdSave.Enabled = (False)
        End If

    End Sub

    ''' <summary>
    ''' Price edits, TxtBed edits and line changes in Z_Multi1 all recompute the balance.
    ''' </summary>
    Private Sub z_Price1_Z_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TxtBed.Z_Change, z_Price1.Z_Change, Z_Multi1.z_Changhe
        BED_BES()
    End Sub

    ''' <summary>
    ''' Bed takes the check price and Bes takes Z_Multi1.Mandeh. txtMande gets the absolute
    ''' difference, and its colour shows which side is larger. Price 1,000,000 against Mandeh
    ''' 400,000 gives 600,000 in the Bed colour; the reverse gives 600,000 in the Bes colour. Equal
    ''' values give 0 in the Bes colour, which lets the save proceed.
    ''' </summary>
    Private Sub BED_BES()

        TxtBes.z_Price = Z_Multi1.Mandeh
        TxtBed.z_Price = z_Price1.z_Price
        If TxtBed.z_Price - TxtBes.z_Price > 0 Then
            txtMande.z_Price = TxtBed.z_Price - TxtBes.z_Price
        Else
            txtMande.z_Price = TxtBes.z_Price - TxtBed.z_Price
        End If
        If TxtBed.z_Price > TxtBes.z_Price Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If

    End Sub

    ''' <summary>
    ''' Enter moves to Z_Sandogh only when a description was typed.
    ''' </summary>
    Private Sub txt_Babat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Babat.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.text <> "" Then Z_Sandogh.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shared key handler for the header fields that sets the Enter-key order through the form. A
    ''' "+" typed into an empty txt_Babat is swallowed and replaced by the last K_Sharh_Sabt entry,
    ''' if there is one.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Sandogh.Z_KeyLost, txt_Hesab.KeyPress, Z_Bank.Z_KeyLost, txt_Atf.KeyPress, Z_Project.Z_KeyLost, ComB_Noe.KeyPress, txt_Serial.KeyPress, txt_Shobe.KeyPress, Z_Date_SR.Z_KeyLost, ComB_Noe.KeyPress, Z_Date_TH.Z_KeyLost, z_Price1.Z_KeyLost, z_Hazineh.Z_KeyLost, txt_Babat.KeyPress
        If sender.Name = txt_Babat.Name And txt_Babat.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If K_Sharh_Sabt.Count > 0 Then
                txt_Babat.Text = K_Sharh_Sabt(K_Sharh_Sabt.Count - 1)
            End If

        End If
        ' The account number and Atf fields pass each key through MDL_Num_Adad.
        Select Case sender.Name
            Case txt_Atf.Name, txt_Hesab.Name
                MouseKeybord.MDL_Num_Adad(e, "")
        End Select
        ' Only Enter (character 13) goes on to move the focus.
        If e.KeyChar <> Microsoft.VisualBasic.ChrW(13) Then Exit Sub
        Select Case sender.Name
            Case txt_Hesab.Name
                ' Leaving the account field needs a non-empty value.
                If sender.Text <> "" Then Z_Bank.Focus()
            Case Z_Bank.Name
                txt_Shobe.Focus()
            Case txt_Shobe.Name
                txt_Serial.Focus()
            Case txt_Serial.Name
                ComB_Noe.Focus()
            Case ComB_Noe.Name
                ' Type index 2 disables the due date, so focus skips to the price.
                If Z_Date_SR.Enabled Then
                    Z_Date_SR.Focus()
                Else
                    z_Price1.Focus()
                End If
            Case Z_Date_SR.Name
                z_Price1.Focus()
            Case z_Price1.Name
                ' Focus moves on only once a positive price is entered.
                If z_Price1.z_Price > 0 Then txt_Babat.Focus()
            Case txt_Babat.Name
                If sender.Text <> "" Then Z_Sandogh.Focus()
            Case Z_Sandogh.Name
                If Z_Sandogh.Text <> "" Then Z_Date_TH.Focus()
            Case Z_Date_TH.Name
                txt_Atf.Focus()
            Case txt_Atf.Name
                ' After Atf, focus goes to the project, then the expense, then Z_Multi1's new-line
                ' button, depending on which of MDL_IS_Project and MDL_IS_Hazineh is true.
                If MDL_IS_Project(Me) Then
                    Z_Project.Focus()
                ElseIf MDL_IS_Hazineh(Me) Then
                    z_Hazineh.Focus()
                Else
                    Z_Multi1.CmdSNew.Focus()
                End If

            Case Z_Project.Name
                If MDL_IS_Hazineh(Me) Then
                    z_Hazineh.Focus()
                Else
                    Z_Multi1.CmdSNew.Focus()
                End If
            Case z_Hazineh.Name
                Z_Multi1.CmdSNew.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Fills the controls from the record with Code_VC = TableCode. Any runtime error jumps to L0
    ''' and is shown by Error_Box. If no row matches, EditMode stays False, so a later save inserts.
    ''' </summary>
    Public Sub L_data()
        On Error GoTo L0
        Dim tdt As New DataSet
        Dim Md As New DataTable
        If Not E_Data.Open_Data(Me, tdt, "Select * from K_V_Check Where Code_VC = " & TableCode, Nothing, "DB") Then
            Exit Sub
        End If
        Md = tdt.Tables(0)
        If Md.Rows.Count = 0 Then Exit Sub
        EditMode = True
        txtCode.Text = Md.Rows(0).Item("Code_VC").ToString
        txt_Serial.Text = Md.Rows(0).Item("SN_VC").ToString
        Z_Date_SR.Text = Md.Rows(0).Item("Date_V").ToString

        Z_Date_TH.Text = Md.Rows(0).Item("Date_S").ToString
        z_Price1.z_Price = Md.Rows(0).Item("Price").ToString
        Z_Sandogh.z_ID = Md.Rows(0).Item("Code_HS").ToString
        txt_Babat.Text = Md.Rows(0).Item("Babat").ToString
        txt_Hesab.Text = Md.Rows(0).Item("Code_HBV").ToString
        Z_Bank.z_ID = Md.Rows(0).Item("Code_K_Bank").ToString
        txt_Shobe.Text = Md.Rows(0).Item("Shobe").ToString
        txt_Atf.Text = Md.Rows(0).Item("ATF").ToString
        ' Modat holds the ComB_Noe index that S_Data saved, so the type is restored to the same
        ' position.
        ComB_Noe.SelectedIndex = Md.Rows(0).Item("Modat").ToString
        ' Null_Load is applied to the nullable project, expense and branch columns.
        Z_Project.z_ID = ESH_Public.Null_Load(Md.Rows(0).Item("Code_Pr"))
        z_Hazineh.z_ID = ESH_Public.Null_Load(Md.Rows(0).Item("Code_Hz"))
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(Md.Rows(0).Item("Code_Shobe"))
        Md = Nothing
        ' Recomputed after the price is set, so the balance reflects the lines SMA already copied.
        BED_BES()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Checks for duplicates, picks the cashbox account for the check type, builds the entry
    ''' description, then saves everything through K_Sanad_Save_Trans. Returns True only after a
    ''' successful save. A duplicate code exits with the default False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim SQL1 As String = ""
        Dim SQL2 As String = ""
        Dim SQL3 As String = ""
        Dim Sharh As String = ""
        Dim BED_KS As Double
        Dim BES_KS As Double

        Dim SQL4 As String = ""
        Dim SQL5 As String = ""
        Dim SQL6 As String = ""
        Dim Code_H_SAD As String = ""
        Dim Code_SF_SAD As Long = 0
        Dim Code_H_SEN As String = ""
        Dim Code_SF_SEN As Long = 0
        Dim Code_H_DG As String = Nothing
        Dim Code_SF_DG As Long = Nothing
        Dim Code_H_Check As String
        Dim Code_SF_Check As Long
        ' TableCode is excluded so the record can keep its own code. For a new record TableCode is
        ' 0, so any existing row with the same code blocks the save.
        If E_Data.Find_Data(Me, "Select Code_VC From K_V_Check Where Code_VC = " & Val(txtCode.Text) & " And Code_VC <> " & Val(TableCode)) <> Nothing Then
            E_Error.MDL_MsgBox("کد ورودي شما تكراري است", MsgBoxStyle.OkCancel, Me.Text, Nothing)
            txtCode.Focus()
            Exit Function
        End If
        ' A duplicate serial only warns; answering Yes continues with the save.
        If E_Data.Find_Data(Me, "Select SN_VC From K_V_Check Where SN_VC = '" & Replace(txt_Serial.Text, "'", "''") & "' And Code_VC <> " & Val(TableCode)) <> Nothing Then
            If E_Error.MDL_MsgBox("کد ورودي شما تكراري است", MsgBoxStyle.YesNo, Me.Text, Nothing) <> MsgBoxResult.Yes Then
                txt_Serial.Focus()
                Exit Function
            End If

        End If

        ' The result is taken as Code_H_SAD. The other five variables are passed so the Select
        ' below can choose among the three account pairs of the chosen cashbox.
        Code_H_SAD = E_Data.Find_Dual_Data(Me, "SELECT Code_H_SAD, Code_SF_SAD,Code_H_SEN,Code_SF_SEN,Code_H_DG,Code_SF_DG FROM K_Sandogh Where Code_HS =" & Val(Z_Sandogh.z_ID), Code_SF_SAD, Code_H_SEN, Code_SF_SEN, Code_H_DG, Code_SF_DG, Nothing)
        ' Indexes 0 and 1 use the SAD pair, 2 the SEN pair and 3 the DG pair. Any other index
        ' leaves Code_H_Check empty, and the check below stops the save.
        Select Case ComB_Noe.SelectedIndex
            Case 0, 1
                Code_H_Check = Code_H_SAD
                Code_SF_Check = Code_SF_SAD
            Case 2
                Code_H_Check = Code_H_SEN
                Code_SF_Check = Code_SF_SEN
            Case 3
                Code_H_Check = Code_H_DG
                Code_SF_Check = Code_SF_DG

        End Select
        ' A cashbox with no account for the chosen type stops the save with a message.
        If Code_H_Check = Nothing Then
            E_Error.MDL_MsgBox("اطلاعات تعریف صندوق کامل وارد نشده است", MsgBoxStyle.OkOnly, "", Nothing)
            Return False
        End If

        ' The description template comes from K_Setting, and each @...@ token is replaced by a
        ' form value. A template "@CODE@ @BANK@" with serial 1234 and bank text B becomes "1234 B
        ' ".
        Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Daryaft From K_Setting")
        BED_KS = z_Price1.z_Price
        BES_KS = 0
        Sharh = Replace(Sharh, "@CODE@", txt_Serial.Text)
        Sharh = Replace(Sharh, "@SHOBE@", txt_Shobe.Text)
        Sharh = Replace(Sharh, "@HESAB@", txt_Hesab.Text)
        Sharh = Replace(Sharh, "@BANK@", Z_Bank.Text)
        Sharh = Replace(Sharh, "@DATE_T@", Z_Date_TH.Text)
        Sharh = Replace(Sharh, "@DATE_S@", Z_Date_SR.Text)
        Sharh = Replace(Sharh, "@BABAT@", txt_Babat.Text)
        Sharh = Replace(Sharh, "@SANDOGH@", Z_Sandogh.Text)
        Sharh = Replace(Sharh, "@NOE@", ComB_Noe.Text)
        Sharh = Sharh & " "

        Dim Noe As Zen_Noe_Check
        ' Index 0 maps to v_Naghd, 1 and 3 to v_Modat, and 2 to v_Entezami. This grouping differs
        ' from the account choice above, where 1 goes with 0.
        Select Case ComB_Noe.SelectedIndex
            Case 0
                Noe = Zen_Noe_Check.v_Naghd
            Case 1, 3
                Noe = Zen_Noe_Check.v_Modat
            Case 2
                Noe = Zen_Noe_Check.v_Entezami
        End Select

        ' Editing updates the existing entry by Code_KS and the check row by TableCode, so the
        ' check row can also change its own Code_VC.
        If EditMode Then
            SQL1 = "   Update K_Sanad Set "
            SQL1 = SQL1 & "  Code_VC = " & txtCode.Z_Val & " "
            SQL1 = SQL1 & " ,Date_KS ='" & Replace(Z_Date_TH.Text, "'", "''") & "' "
            SQL1 = SQL1 & " ,Date_KV ='" & Replace(Z_Date_SR.Text, "'", "''") & "' "
            SQL1 = SQL1 & " ,Sharh_KS ='" & Replace(Sharh, "'", "''") & "' "
            SQL1 = SQL1 & " ,Code_User= " & ESH_User.z_User.Code_User & " "
            SQL1 = SQL1 & " ,BGN = " & 1 & " "
            SQL1 = SQL1 & " ,Code_K_Noe = " & Noe & " "
            SQL1 = SQL1 & " ,ID_Sys= " & ID_SYS & " "
            SQL1 = SQL1 & "  Where Code_KS = " & Code_KS

            SQL2 = "  Update K_V_Check Set "
            SQL2 = SQL2 & "  Code_VC  =  " & txtCode.Z_Val()
            SQL2 = SQL2 & " ,SN_VC  =  '" & Replace(txt_Serial.Text, "'", "''") & "'"
            SQL2 = SQL2 & " ,Code_HBV = '" & Replace(txt_Hesab.Text, "'", "''") & "' "

            SQL2 = SQL2 & " ,Code_K_Bank = " & Val(Z_Bank.z_ID)
            SQL2 = SQL2 & " ,Shobe    ='" & Replace(txt_Shobe.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,Modat    = " & ComB_Noe.SelectedIndex
            ' An empty string is stored when the due date is disabled (type index 2).
            SQL2 = SQL2 & " ,Date_V   ='" & IIf(Z_Date_SR.Enabled, Replace(Z_Date_SR.Text, "'", "''"), "") & "' "
            SQL2 = SQL2 & " ,Price    = " & z_Price1.z_Price
            SQL2 = SQL2 & " ,Babat    ='" & Replace(txt_Babat.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,Code_HS  = " & Val(Z_Sandogh.z_ID)
            SQL2 = SQL2 & " ,Date_S   ='" & Replace(Z_Date_TH.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,Atf      =" & Val(txt_Atf.Text)
            SQL2 = SQL2 & " ,Code_Pr  = " & ESH_Public.Null_Save(Val(Z_Project.z_ID))
            SQL2 = SQL2 & " ,Code_Hz  = " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID))
            SQL2 = SQL2 & " ,BGN      = " & 1
            SQL2 = SQL2 & " ,Code_KS  =" & Code_KS
            SQL2 = SQL2 & " ,Code_FKS  =" & Code_KS
            SQL2 = SQL2 & " ,Code_K_Noe = " & Noe
            SQL2 = SQL2 & " ,Code_Shobe = " & Z_SH_Shobe.Null_String
            SQL2 = SQL2 & " Where Code_VC = " & TableCode

        Else
            ' A new entry takes its key from Max_Data on K_Sanad, and Code_GKS, Code_FKS and the
            ' check's Code_KS all receive the same value.
            Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
            SQL1 = "INSERT INTO K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            SQL1 = SQL1 & " VALUES( "
            SQL1 = SQL1 & Code_KS
            SQL1 = SQL1 & ",'" & Replace(Z_Date_TH.Text, "'", "''") & "' "
            SQL1 = SQL1 & ",'" & Replace(Z_Date_SR.Text, "'", "''") & "' "
            SQL1 = SQL1 & ",'" & Replace(Sharh, "'", "''") & "' "
            SQL1 = SQL1 & ", " & ESH_User.z_User.Code_User & " "
            SQL1 = SQL1 & ", " & 1 & " "
            SQL1 = SQL1 & ", " & Noe & " "
            SQL1 = SQL1 & ", " & ID_SYS & " "
            SQL1 = SQL1 & ", " & Code_KS
            SQL1 = SQL1 & "," & Z_SH_Shobe.Null_String
            SQL1 = SQL1 & ")"

            SQL2 = " Insert Into K_V_Check (Code_VC,SN_VC,Code_HBV,Code_K_Bank,Shobe,Modat,Date_V,Price,Babat,Code_HS,Date_S,Atf,Code_Pr,Code_Hz,BGN,Code_KS,Code_FKS,Code_K_Noe,Code_Shobe) Values "
            SQL2 = SQL2 & " (   " & txtCode.Z_Val()
            SQL2 = SQL2 & " ,  '" & Replace(txt_Serial.Text, "'", "''") & "'"
            SQL2 = SQL2 & " , '" & Replace(txt_Hesab.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,  " & Val(Z_Bank.z_ID)
            SQL2 = SQL2 & " , '" & Replace(txt_Shobe.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,  " & ComB_Noe.SelectedIndex
            SQL2 = SQL2 & " , '" & IIf(Z_Date_SR.Enabled, Replace(Z_Date_SR.Text, "'", "''"), "") & "' "
            SQL2 = SQL2 & " ,  " & z_Price1.z_Price
            SQL2 = SQL2 & " , '" & Replace(txt_Babat.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,  " & Val(Z_Sandogh.z_ID)
            SQL2 = SQL2 & " , '" & Replace(Z_Date_TH.Text, "'", "''") & "' "
            SQL2 = SQL2 & " ,  " & Val(txt_Atf.Text)
            SQL2 = SQL2 & " ,  " & ESH_Public.Null_Save(Val(Z_Project.z_ID))
            SQL2 = SQL2 & " ,  " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID))
            SQL2 = SQL2 & " , 1 "
            SQL2 = SQL2 & " ,  " & Code_KS
            SQL2 = SQL2 & " ,  " & Code_KS
            SQL2 = SQL2 & " ,  " & Noe
            SQL2 = SQL2 & ",   " & Z_SH_Shobe.Null_String
            SQL2 = SQL2 & ")"
        End If

        ' SQL3 sets Code_VC on the entry in both modes; the Insert in SQL1 does not list that
        ' column.
        SQL3 = "Update K_Sanad Set Code_VC =" & txtCode.Z_Val() & " Where Code_KS =" & Code_KS
        ' SQL4 removes all of the entry's lines before SQL5 and SQL6 write them again. Without it,
        ' each save would add another copy. SQL5 writes the master line: debit equals the price,
        ' credit is 0, and the account is the cashbox one. SQL6 copies the temporary lines in
        ' RowNumber order.
        SQL4 = "Delete From K_SSanad Where Code_KS= " & Code_KS
        SQL5 = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_H_Check, "'", "''") & "', " & ESH_Public.Null_Save(Code_SF_Check) & ", '" & Replace(txt_Babat.Text, "'", "''") & "', " & BED_KS & ", " & BES_KS & ", " & ESH_Public.Null_Save(Val(Z_Project.z_ID)) & ", " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID)) & ", " & " 1 ,1) "

        SQL6 = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN) Select " & Code_KS & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz,  BGN From " & Z_Multi1.z_Filde_Name & " Order By ROWNUMBER"

        ' The statements are passed in the order they must run, with the entry key, date and
        ' branch.
        If Not K_Sanad_Save_Trans(Me, Code_KS, Z_Date_TH.Text, New String() {SQL1, SQL2, SQL3, SQL4, SQL5, SQL6}, Z_SH_Shobe.z_ID) Then
            Return False
        End If
        ' The description is added to K_Sharh_Sanad, which then becomes txt_Babat's autocomplete
        ' list.
        K_Sharh_Sanad.Add(txt_Babat.Text)
        TryCast(txt_Babat, TextBox).AutoCompleteCustomSource = K_Sharh_Sanad

        ' Mdl_K_SMS is called with "CV", the entry key, the serial and the due date.
        Mdl_K_SMS(Me, "CV", Code_KS, txt_Serial.Text, Z_Date_SR.Text)
        Code_KS = Nothing
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Delete, txtCode.Z_Val(), Me.Text)
        ' DialogResult Yes tells the caller that a save happened.
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    ''' <summary>
    ''' The new line in Z_Multi1 is given the current price and description as starting values.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Z_Multi1.z_tmp_Price = z_Price1.z_Price
        Z_Multi1.z_tmp_Matn = txt_Babat.Text
    End Sub


    ''' <summary>
    ''' Type index 2 disables the due date; S_Data then stores an empty Date_V, and Enter navigation
    ''' skips the field.
    ''' </summary>
    Private Sub ComB_Noe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComB_Noe.SelectedIndexChanged
        Select Case ComB_Noe.SelectedIndex
            Case 0, 1, 3
                Z_Date_SR.Enabled = (True)
            Case 2
                Z_Date_SR.Enabled = (False)
        End Select


    End Sub

    ''' <summary>
    ''' Pre-fills the form from the latest check, ordered by Date_S and then Code_KS descending.
    ''' Code_VC 120 and serial "4567" become 121 and 4568, and the due date moves one month ahead.
    ''' TableCode and EditMode are not changed, so the save still follows how the form was opened.
    ''' </summary>
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        On Error GoTo L0
        Dim tdt As New DataSet
        Dim Md As New DataTable
        txtMande.Clear()
        If Not E_Data.Open_Data(Me, tdt, "Select Top 1 * from K_V_Check Order By Date_S Desc,Code_KS Desc", Nothing, "DB") Then
            Exit Sub
        End If
        Md = tdt.Tables(0)
        If Md.Rows.Count = 0 Then Exit Sub

        ' Code_VC is increased by 1, and the serial is read with Val, so only its leading digits
        ' count.
        txtCode.Text = Md.Rows(0).Item("Code_VC") + 1
        txt_Serial.Text = Val(Md.Rows(0).Item("SN_VC")) + 1

        Z_Date_SR.Text = ESH_Date.Mdl_Date_Add_Mah(Md.Rows(0).Item("Date_V").ToString, 1)
        Z_Date_TH.Text = Md.Rows(0).Item("Date_S").ToString

        z_Price1.z_Price = Md.Rows(0).Item("Price").ToString
        Z_Sandogh.z_ID = Md.Rows(0).Item("Code_HS").ToString
        txt_Babat.Text = Md.Rows(0).Item("Babat").ToString
        txt_Hesab.Text = Md.Rows(0).Item("Code_HBV").ToString
        Z_Bank.z_ID = Md.Rows(0).Item("Code_K_Bank").ToString
        txt_Shobe.Text = Md.Rows(0).Item("Shobe").ToString
        txt_Atf.Text = Md.Rows(0).Item("ATF").ToString
        ComB_Noe.SelectedIndex = Md.Rows(0).Item("Modat").ToString
        Z_Project.z_ID = ESH_Public.Null_Load(Md.Rows(0).Item("Code_Pr"))
        z_Hazineh.z_ID = ESH_Public.Null_Load(Md.Rows(0).Item("Code_Hz"))
        ' This local variable hides the field, so the form's own entry key stays unchanged.
        Dim Code_KS As Long = Md.Rows(0).Item("Code_KS").ToString
        Md = Nothing
        If Code_KS > 0 Then

            ' The temporary table is emptied and refilled with the source check's non-master lines
            ' in one batch. Code_KS is set to 0 so the lines are not tied to the old entry.
            E_Data.Sql_Command(Me, _
                               "DELETE FROM " & Z_Multi1.z_Filde_Name & " " & _
                               "INSERT INTO " & Z_Multi1.z_Filde_Name & _
                               " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber)" & _
                                " Select 0, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS," & _
                                "ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER'" & _
                                 " From K_SSanad Where Is_Master = 0 And" & _
                                 " Code_KS =" & Val(Code_KS) & _
                                 " Order By ID_KSS", True, "", Nothing)
        End If
        ' Z_Multi1 reloads the new lines before BED_BES recomputes the balance.
        Z_Multi1.SMA()

        BED_BES()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_Select_Click" & Me.Text, True, "")
    End Sub
End Class
