' Edits the accounting entry attached to one record of K_Check_S, identified by TableCode. On
' load, a per-form scratch table is created, and any existing detail lines of the linked K_Sanad
' entry (Code_KS) are copied into it for Z_Multi1 to edit. BED_BES keeps the lines' total and the
' price in balance. Save is refused unless the difference is zero. S_Data then writes the header,
' the K_Check_S row, one master line and the scratch lines in a single ordered batch, and the exit
' button drops the scratch table.
Imports System.Data.SqlClient
Imports ESH.Tools
Imports ESH.data

Public Class Frm_K_C_Sodor
    Public TableCode As Long
    Public TableName As String

    Dim EditMode As Boolean = False
    Dim Code_KS As Long, SN_Check As Double
    Dim DB_Adp As New SqlClient.SqlDataAdapter
    Dim DB_Data As New DataSet
    Dim cNcHk As mdls_Khazaneh.Zen_Noe_Check

#Region " Form "

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        ' Runs Del_Filde on the scratch table named in Frm_Load, so the table is not left behind.
        ' Close fires FormClosing first, and the adapter and dataset are disposed only after the
        ' table is removed.
        E_Data.Sql_Command(Me, "Del_Filde '" & Z_Multi1.z_Filde_Name & "'", True, "", Nothing)
        DB_Data.Dispose()
        DB_Adp.Dispose()
    End Sub

    Private Sub Frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        MouseKeybord.MDL_Hot_key(Z_Multi1, e)
    End Sub

    ''' <summary>
    ''' A user without edit rights gets a message, and the Save button is hidden and disabled.
    ''' CmdSave_Click checks that state again before doing anything.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید", ESH.Error.ESH_Error.Noe_Msgbox.Kh_Information, "", ESH.Error.ESH_Error.Noe_Button.Kh_OK)
            CmdSave.Enabled = False
            CmdSave.Visible = False

        End If

        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim bufst As String

        MDL_K_Load_Sharhs(Me, txt_Babat)

        ' Index 1 is the default type. Setting it raises SelectedIndexChanged, which enables
        ' Z_Date2.
        ComboBox1.SelectedIndex = 1
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate

        ' The scratch table name comes from the form name and is stored on Z_Multi1, which SMA,
        ' S_Data and the exit handler all read. Its columns mirror K_SSanad, plus ID_SSP for the
        ' source line and RowNumber for the display order.
        Z_Multi1.z_Filde_Name = Mdl_TMP_Name(Me.Name, True)
        bufst = "CREATE TABLE  " & Z_Multi1.z_Filde_Name & " (ID_KS bigint IDENTITY(1,1) NOT NULL,	Code_KS bigint NULL,	Code_H varchar(20) NOT NULL,	Code_SF bigint NULL,	Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ,	Bed bigint NOT NULL ,	Bes bigint NOT NULL ,	Code_Pr smallint NULL,	Code_Hz smallint NULL,	BGN tinyint NULL ,	ID_Sys smallint NOT NULL, ID_SSP bigint NULL,	RowNumber smallint NOT NULL) "
        If Not E_Data.Open_Data(Me, DB_Data, bufst, DB_Adp, "DB") Then Exit Sub
        ' Val turns a missing result into 0, so Code_KS stays 0 when no entry is linked yet. The
        ' lookup runs before L_data, because SMA and S_Data depend on it.
        Code_KS = Val(E_Data.Find_Data(Me, "Select Code_KS From K_Check_S Where Code_Check =" & Val(TableCode)))
        If TableCode > 0 Then
            L_data()
        End If

    End Sub

    Public Sub Calend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bufst As String = MDL_K_Taghvim(Me, Z_Date2.Text)
        ' VB compares a String with Nothing as if it were "", so an empty result from the calendar
        ' also leaves the date unchanged.
        If bufst <> Nothing Then Z_Date2.Text = bufst

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public, so this guard makes direct calls do nothing for users the
        ' constructor locked out.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub

        If ComboBox1.SelectedIndex < 0 Then
            E_Error.MDL_MsgBox("لطفا نوع چك را مشخص كنيد", ESH.Error.ESH_Error.Noe_Msgbox.Kh_Warning, Text, ESH.Error.ESH_Error.Noe_Button.Kh_OK)
            ComboBox1.Focus()

        ElseIf z_Price1.z_Price < 1 Then
            E_Error.EmptyError(z_Price1, Label6.Text, "")


        ElseIf txtMande.z_Price <> 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.Kh_Warning, Text, ESH.Error.ESH_Error.Noe_Button.Kh_OK)
            Z_Multi1.CmdSNew.Focus()
            Exit Sub


        ElseIf Not Z_SH_Shobe.Check_Validate Then
            Exit Sub

        Else
            S_Data()
            ComboBox1.Focus()

        End If

    End Sub

#End Region

#Region " Ghesmat T "


    ''' <summary>
    ''' Only detail lines (Is_Master = 0) are copied into the scratch table, numbered 1, 2, 3… by
    ''' ID_KSS. The master line is rebuilt from the price on every save, so it is kept out of the
    ''' editable rows. When Code_KS is 0, nothing is copied.
    ''' </summary>
    Public Sub SMA()

        Dim bstr As String = ""
        If Code_KS > 0 Then

            If Not E_Data.Sql_Command(Me, "INSERT INTO " & Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, " & _
                               "Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, " & _
                               "Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad Where Is_Master = 0 And Code_KS =" _
                                & Val(Code_KS) & " Order By ID_KSS", True, "", Nothing) Then Exit Sub

        End If

        TxtBed.Clear()
        txtMande.Clear()

        Z_Multi1.SMA()


        If Code_KS > 0 Then
            ' If Mdl_Sanad_Auto_Edit returns True for this entry, saving is disabled while the
            ' lines stay visible.
            If Mdl_Sanad_Auto_Edit(Me, "Code_KS", Code_KS) Then
                CmdSave.Enabled = False
            End If

        End If

    End Sub

#End Region

#Region " Bed Bes "

    Private Sub z_Price1_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles z_Price1.Z_Change, TxtBed.Z_Change, Z_Multi1.z_Changhe
        BED_BES()
    End Sub

    ''' <summary>
    ''' Debit is the lines' total and credit is the price. The remainder is their absolute
    ''' difference, coloured like the larger side. For example, debit 3000 and credit 5000 give 2000
    ''' in the credit colour, and equal sides give 0, also in the credit colour.
    ''' </summary>
    Private Sub BED_BES()
        TxtBed.z_Price = Z_Multi1.Mandeh
        TxtBes.z_Price = z_Price1.z_Price
        txtMande.z_Price = Math.Abs(TxtBed.z_Price - TxtBes.z_Price)

        If TxtBed.z_Price - TxtBes.z_Price > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor

        End If

    End Sub

#End Region

#Region " Key Press "


    ''' <summary>
    ''' Enter moves focus along a fixed chain: issue date, type, due date (skipped when disabled),
    ''' price, description, then project and cost fields if Mdl_IS_Project or Mdl_IS_Hazineh allow
    ''' them, and finally the new-line button of Z_Multi1.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles z_Hazineh.Z_KeyLost, Z_Project.Z_KeyLost, z_Price1.Z_KeyLost, ComboBox1.KeyPress, _
            txt_Babat.KeyPress, Z_Date1.Z_KeyLost, Z_Date2.Z_KeyLost

        Dim Mynamekey = sender.Name

        If e.KeyChar = Chr(13) Then
            If Mynamekey = Z_Date1.Name Then
                ComboBox1.Focus()

            ElseIf Mynamekey = ComboBox1.Name Then
                If Z_Date2.Enabled Then
                    Z_Date2.Focus()
                Else
                    z_Price1.Focus()
                End If


            ElseIf Mynamekey = Z_Date2.Name Then
                z_Price1.Focus()

            ElseIf Mynamekey = z_Price1.Name Then
                ' Focus stays on the price until it is positive, which matches the save check on
                ' z_Price1.
                If z_Price1.z_Price > 0 Then
                    txt_Babat.Focus()
                End If

            ElseIf Mynamekey = txt_Babat.Name Then
                ' An empty description keeps focus in place.
                If sender.text = "" Then Exit Sub

                If Mdl_IS_Project(Me) Then
                    Z_Project.Focus()
                Else
                    If Mdl_IS_Hazineh(Me) Then
                        z_Hazineh.Focus()
                    Else
                        Z_Multi1.CmdSNew.Focus()
                    End If
                End If

            ElseIf Mynamekey = Z_Project.Name Then
                If Mdl_IS_Hazineh(Me) Then
                    z_Hazineh.Focus()
                Else
                    Z_Multi1.CmdSNew.Focus()
                End If

            ElseIf Mynamekey = z_Hazineh.Name Then
                Z_Multi1.CmdSNew.Focus()

            End If
        End If


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ComboBox1.SelectedIndexChanged

        Z_Date2.Enabled = True
        ' Index 2 has no due date. S_Data also stores an empty Date_V for it, and the Enter chain
        ' skips the date.
        If ComboBox1.SelectedIndex = 2 Then
            Z_Date2.Enabled = False
        End If



    End Sub

#End Region

#Region " Data "

    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        ' Nothing happens when no row matches TableCode, and the form keeps its defaults.
        If Not E_Data.Open_Data(Me, ds, "Select * from K_Check_S Where Code_Check = " & TableCode, Nothing, "DB") Then Exit Sub

        Dim DBdt As DataTable = ds.Tables("DB")
        If DBdt.Rows.Count = 0 Then Exit Sub
        Me.Z_SH_Shobe.z_ID = ESH_Public.Null_Load(DBdt.Rows(0).Item("Code_Shobe"))

        SN_Check = DBdt.Rows(0).Item("SN_Check")
        lblNUM.Text = "چك شماره :" & SN_Check
        ' For c_Barghasht and c_Kham records, loading stops before EditMode is set. The fields
        ' keep their defaults, and a save inserts a new K_Sanad entry instead of updating one.
        If DBdt.Rows(0).Item("Code_K_Noe") = mdls_Khazaneh.Zen_Noe_Check.c_Barghasht Or DBdt.Rows(0).Item("Code_K_Noe") = mdls_Khazaneh.Zen_Noe_Check.c_Kham Then
            Exit Sub
        End If

        EditMode = True
        ' Items 3 to 6 are read by position from Select *, so they depend on the column order of
        ' K_Check_S: price, description, issue date and due date.
        z_Price1.z_Price = DBdt.Rows(0).Item(3).ToString
        txt_Babat.Text = DBdt.Rows(0).Item(4).ToString
        Z_Date1.Text = DBdt.Rows(0).Item(5).ToString
        Z_Date2.Text = DBdt.Rows(0).Item(6).ToString
        ' Modat holds the type index that S_Data saved from ComboBox1, so the selection is
        ' restored as it was.
        ComboBox1.SelectedIndex = Val(ESH_Public.Null_Load(DBdt.Rows(0).Item("Modat")))

        Z_Project.z_ID = ESH_Public.Null_Load(DBdt.Rows(0).Item("Code_Pr"))
        z_Hazineh.z_ID = ESH_Public.Null_Load(DBdt.Rows(0).Item("Code_Hz"))

        ' SMA fills the lines before BED_BES computes the totals, so the balance reflects the
        ' loaded entry.
        SMA()

        DBdt = Nothing
        BED_BES()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")

    End Sub

#End Region

#Region " Save "


    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim bstr As String = Nothing, bstr_KS As String = Nothing, bstr_Del As String = Nothing, bstr_SSanad As String = Nothing, bstr_SSanad_Tmp As String = Nothing
        Dim Sharh_KS As String = "", Hesab_K_Bank As String = ""

        Dim Code_H_MJ As String = Nothing, Code_SF_MJ As Long, Code_H_AP As String = Nothing, Code_SF_AP As Long
        Dim Code_H_EN As String = Nothing, Code_SF_EN As Long, Code_H_PG As String = Nothing, Code_SF_PG As Long

        Dim DT_Bank As New DataTable

        ' The accounts come from the bank definition reached through K_Daste for this record. If
        ' no row comes back, Rows(0) raises an error, and the handler at L0 reports it and returns
        ' False.
        If Not E_Data.Open_Data(Me, DT_Bank, "SELECT B.Code_H_MJ, B.Code_SF_MJ, B.Code_H_AP, B.Code_SF_AP, " & _
                                "B.Code_H_EN, B.Code_SF_EN,B.Code_H_PG,B.Code_SF_PG FROM dbo.K_Check_S AS CH " & _
                                "INNER JOIN dbo.K_Daste AS D ON CH.Code_KD = D.Code_KD " & _
                                "INNER JOIN dbo.K_HBank AS B ON D.Code_HB = B.Code_HB Where Code_Check =" & TableCode, True) Then Return False

        Code_H_EN = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_H_MJ"))
        Code_SF_EN = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_SF_MJ"))

        Code_H_MJ = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_H_AP"))
        Code_SF_MJ = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_SF_AP"))

        Code_H_AP = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_H_EN"))
        Code_SF_AP = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_SF_EN"))

        Code_H_PG = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_H_PG"))
        Code_SF_PG = ESH_Public.Null_Load(DT_Bank.Rows(0).Item("Code_SF_PG"))


        Dim Code_H_Check As Long
        Dim cNcHk As mdls_Khazaneh.Zen_Noe_Check

        ' Each type index picks one account code and sub-code pair and a type value. Indexes 1 and
        ' 3 share c_Sodor_Modat but use different accounts.
        Select Case ComboBox1.SelectedIndex
            Case 0
                cNcHk = mdls_Khazaneh.Zen_Noe_Check.c_Sodor_Naghd
                Hesab_K_Bank = Code_H_EN
                Code_H_Check = Code_SF_EN

            Case 1
                cNcHk = mdls_Khazaneh.Zen_Noe_Check.c_Sodor_Modat
                Hesab_K_Bank = Code_H_MJ
                Code_H_Check = Code_SF_MJ

            Case 2
                cNcHk = mdls_Khazaneh.Zen_Noe_Check.c_Entezami
                Hesab_K_Bank = Code_H_AP
                Code_H_Check = Code_SF_AP

            Case 3
                cNcHk = mdls_Khazaneh.Zen_Noe_Check.c_Sodor_Modat
                Hesab_K_Bank = Code_H_PG
                Code_H_Check = Code_SF_PG

        End Select

        ' VB treats "" as equal to Nothing here. An undefined account, or a type index outside 0
        ' to 3, stops the save with a message.
        If Hesab_K_Bank = Nothing Then
            E_Error.MDL_MsgBox("اطلاعات تعریف حساب بانک کامل وارد نشده است", ESH.Error.ESH_Error.Noe_Msgbox.Kh_Information, "", ESH.Error.ESH_Error.Noe_Button.Kh_OK)
            Return False

        End If


        ' The description template comes from K_Setting and its placeholders are replaced one by
        ' one. For example, "@NOE@ @CODE@" with SN_Check 1234 becomes the type text, then "1234",
        ' and a trailing space is appended.
        Sharh_KS = E_Data.Find_Data(Me, "Select Sharh_C_Sodor From K_Setting")
        Sharh_KS = Replace(Sharh_KS, "@CODE" _
         & "@", SN_Check)
        Sharh_KS = Replace(Sharh_KS, "@BABAT@", txt_Babat.Text)
        Sharh_KS = Replace(Sharh_KS, "@NOE@", ComboBox1.Text)
        Sharh_KS = Replace(Sharh_KS, "@DATE_S@", Z_Date1.Text)
        Sharh_KS = Replace(Sharh_KS, "@DATE_V@", Z_Date2.Text)
        Sharh_KS = Sharh_KS & " "


        ' When editing, the existing header keeps its key. Otherwise a new key comes from
        ' Max_Data.
        If EditMode Then
            bstr = "  Update K_Sanad Set "
            bstr = bstr & " Code_Check = " & TableCode & " "
            bstr = bstr & " ,Date_KS ='" & Z_Date1.Text & "' "
            bstr = bstr & " ,Date_KV ='" & Z_Date2.Text & "' "
            bstr = bstr & " ,Sharh_KS ='" & Replace(Sharh_KS, "'", "''") & "' "
            bstr = bstr & " ,Code_User= " & ESH_User.z_User.Code_User & " "
            bstr = bstr & " ,BGN = " & 1 & " "
            bstr = bstr & " ,Code_K_Noe = " & cNcHk & " "
            bstr = bstr & " ,ID_Sys= " & ID_SYS & " "
            bstr = bstr & " Where Code_KS = " & Code_KS
        Else

            ' Code_G_KS keeps the previously linked key as the group key. With no previous entry
            ' it equals the new key. For example, an old key of 0 and a new key of 57 store 57 in
            ' both columns, while an old key of 40 keeps 40 as the group key.
            Dim Code_G_KS As Long = Code_KS

            Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)

            If Code_G_KS = 0 Then
                Code_G_KS = Code_KS
            End If

            bstr = "INSERT INTO K_Sanad (Code_KS,Code_Check,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            bstr = bstr & " VALUES( "
            bstr = bstr & Code_KS
            bstr = bstr & ", " & TableCode & " "
            bstr = bstr & ",'" & Z_Date1.Text & "' "
            bstr = bstr & ",'" & Z_Date2.Text & "' "
            bstr = bstr & ",'" & Replace(Sharh_KS, "'", "''") & "' "
            bstr = bstr & ", " & ESH_User.z_User.Code_User & " "
            bstr = bstr & ", " & 1 & " "
            bstr = bstr & ", " & cNcHk & " "
            bstr = bstr & ", " & ID_SYS & " "
            bstr = bstr & ", " & Code_G_KS
            bstr = bstr & "," & Z_SH_Shobe.Null_String
            bstr = bstr & ")"

        End If

        bstr_KS = " Update K_Check_S Set "
        bstr_KS = bstr_KS & " Price =  " & z_Price1.z_Price
        bstr_KS = bstr_KS & " ,Babat = '" & Replace(txt_Babat.Text, "'", "''") & "' "
        bstr_KS = bstr_KS & " ,Date_S = '" & Z_Date1.Text & "' "
        bstr_KS &= " ,Code_Pr =  " & ESH_Public.Null_Save(Val(Z_Project.z_ID))
        bstr_KS &= " ,Code_Hz =  " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID))
        ' A due date is stored for every index except 2, which stores an empty Date_V.
        If ComboBox1.SelectedIndex <> 2 Then
            bstr_KS = bstr_KS & " ,Date_V = '" & Z_Date2.Text & "' "
        Else
            bstr_KS &= " ,Date_V = '' "
        End If
        bstr_KS &= " ,BGN = 1 "
        bstr_KS = bstr_KS & " ,Modat = " & ComboBox1.SelectedIndex
        bstr_KS = bstr_KS & " ,Code_KS =  " & Code_KS
        bstr_KS = bstr_KS & " ,Code_K_Noe = " & cNcHk
        bstr_KS &= " ,Code_Shobe = " & Z_SH_Shobe.Null_String
        bstr_KS = bstr_KS & " Where Code_Check = " & TableCode

        ' The delete runs before both inserts in the batch, so the old master and detail lines are
        ' replaced rather than duplicated.
        bstr_Del = "Delete From K_SSanad Where Code_KS= " & Code_KS

        ' The master line credits the full price to the chosen bank account (Bed 0, Bes = price,
        ' Is_Master 1). Because the save requires zero difference, it balances the detail lines.
        bstr_SSanad = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) " & _
                      "Values ( " & Code_KS & ", '" & Hesab_K_Bank & "', " & ESH_Public.Null_Save(Code_H_Check) & ", '" & Replace(txt_Babat.Text, "'", "''") & "', 0, " & z_Price1.z_Price & ", " & ESH_Public.Null_Save(Val(Z_Project.z_ID)) & ", " & ESH_Public.Null_Save(Val(z_Hazineh.z_ID)) & ",  1 ,1) "

        ' Detail lines are copied back in RowNumber order, without ID_Sys, ID_SSP or the master
        ' flag.
        bstr_SSanad_Tmp = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN) " & _
                               "Select " & Code_KS & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz,  BGN From " & Z_Multi1.z_Filde_Name & " Order By ROWNUMBER"

        ' The five statements are passed together in this order: header, record, delete, master
        ' line, detail lines. On failure nothing after this point runs, so Code_KS keeps its
        ' value.
        If Not mdls_Khazaneh.K_Sanad_Save_Trans(Me, Code_KS, Z_Date1.Text, New String() {bstr, bstr_KS, bstr_Del, bstr_SSanad, bstr_SSanad_Tmp}, Z_SH_Shobe.z_ID) Then
            Return False
        End If


        ' Adds the description to the shared suggestion list and reattaches it as the box's
        ' autocomplete source.
        mdls_Khazaneh.K_Sharh_Sanad.Add(txt_Babat.Text)

        txt_Babat.AutoCompleteCustomSource = mdls_Khazaneh.K_Sharh_Sanad

        mdls_Khazaneh.Mdl_K_SMS(Me, "CS", Code_KS, TableCode, Z_Date2.Text)

        ' Clearing the key means a further save in this form session takes the insert path.
        Code_KS = 0

        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.z_Update, TableCode, Me.Text)

        ' If the form was shown with ShowDialog, setting DialogResult closes it and reports Yes to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True

L0:

        ' After the error box, the function falls through and returns its default, False.
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")

    End Function

#End Region


    ''' <summary>
    ''' Before Z_Multi1 adds a line, it receives the current price and description, so both are
    ''' available for the new line.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Z_Multi1.z_tmp_Price = z_Price1.z_Price
        Z_Multi1.z_tmp_Matn = txt_Babat.Text
    End Sub

End Class
