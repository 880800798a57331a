Imports ESH.Data
Imports ESH.Error
Imports Sarresid.mdls_Khazaneh

''' <summary>
''' Form that posts one cheque row of K_V_Check, picked by TableCode, into a voucher in K_Sanad and
''' K_SSanad. It works in one of two modes, chosen in Frm_Load from TableName: V_Hesab, which writes
''' a single line against a bank account, or V_Kharj, where the lines are edited in Z_Multi1 over a
''' temporary table. The caller must set TableCode and TableName before the form loads.
''' </summary>
Public Class Frm_K_V_Bank
    ''' <summary>
    ''' Code_VC of the cheque row; L_Data, SMA and S_Data all filter on it, and SMA copies lines
    ''' only when it is above zero.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Must hold the numeric text of a Zen_Noe_Check value, because Frm_Load converts it with CInt
    ''' and non-numeric text throws there.
    ''' </summary>
    Public TableName As String
    ''' <summary>
    ''' Set once by the constructor; it decides whether existing voucher lines are copied into the
    ''' temp table and whether the stored voucher date replaces today's date.
    ''' </summary>
    Private IS_Edit As Boolean
    ''' <summary>
    ''' Copied from IS_Edit inside L_Data, so S_Data updates the existing K_Sanad row only after
    ''' L_Data has run; otherwise it inserts a new voucher.
    ''' </summary>
    Private EditMode As Boolean = False

    ''' <summary>
    ''' Mode set in Frm_Load; it drives the layout, validation, balance and SQL.
    ''' </summary>
    Private cNoe_Kharj As Zen_Noe_Check
    ''' <summary>
    ''' Voucher linked to the cheque, 0 when there is none; L_Data reads it from K_V_Check and then
    ''' again from the joined K_Sanad row.
    ''' </summary>
    Private Code_KS As Long
    Private Code_GKS As Long
    ''' <summary>
    ''' L_Data declares its own local DataSet of the same name, so this field and the adapter are
    ''' touched here only when CmdExit disposes them.
    ''' </summary>
    Private DB_Adp As New SqlClient.SqlDataAdapter
    Private DB_Data As New DataSet
    ''' <summary>
    ''' کد شعبه چک 
    ''' </summary>
    ''' <remarks></remarks>
    Dim Code_Shobe_Check As Long
    ''' <summary>
    ''' Every close path, not only CmdExit, goes through Mdl_FrmClosing.
    ''' </summary>
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Runs Del_Filde with the temp table name held in Z_Multi1.z_Filde_Name, which L_Data sets in
    ''' V_Kharj mode, and then disposes the form-level data objects.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        E_Data.Sql_Command(Me, "Del_Filde '" & Z_Multi1.z_Filde_Name & "'", True)

        DB_Data.Dispose()
        DB_Adp.Dispose()

    End Sub
    ''' <summary>
    ''' IS_Edit is stored before InitializeComponent. A user without Sanad_Edit gets a message and
    ''' has both save buttons disabled. CmdSave_Click returns at once for a disabled or hidden
    ''' sender, so this blocks saving even though cmdVosol stays visible.
    ''' </summary>
    Sub New(ByVal IS_Edit As Boolean)
        Me.IS_Edit = IS_Edit
        InitializeComponent()
        If ESH_User.z_User.Sanad_Edit = False Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            cmdVosol.Enabled = False
            CmdSave.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hides both groups and the grid, then shows only what the mode needs: V_Hesab puts the bank
    ''' group at the top, shrinks the form and shows cmdVosol, while V_Kharj shows the grid. Any
    ''' other mode leaves everything hidden. cNoe_Kharj must be set before L_Data, which branches on
    ''' it, and the default dates set here are overwritten by L_Data in edit mode.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cNoe_Kharj = CInt(TableName)
        GRP_Bank.Visible = False
        GRP_Kharj.Visible = False
        Z_Multi1.Visible = False
        Select Case cNoe_Kharj

            Case Zen_Noe_Check.V_Hesab

                GRP_Bank.Visible = True


                GRP_Bank.Top = 300
                Me.Height = 500
                cmdVosol.Visible = True

            Case Zen_Noe_Check.V_Kharj
                GRP_Kharj.Visible = True
                Z_Multi1.Visible = True


                Me.Height = 675

        End Select
        Z_Date_K.Text = MeDate
        Z_Date_B.Text = MeDate
        Call L_Data()

    End Sub
    ''' <summary>
    ''' Shared by CmdSave and cmdVosol. It checks the mode's voucher date, requires Z_SH1 in
    ''' V_Hesab, then requires a zero remainder and a nonzero debit. For example, a price of
    ''' 1,000,000 against grid lines of 900,000 leaves 100,000, so the save is refused.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVosol.Click, CmdSave.Click
        ' sender is late bound; Or evaluates both tests.
        If (sender.Visible = False Or sender.Enabled = False) Then Exit Sub
        Select Case cNoe_Kharj
            Case Zen_Noe_Check.V_Hesab
                If Mdl_Sanad_Date(Z_Date_B.Text) = False Then Exit Sub

            Case Zen_Noe_Check.V_Kharj
                If Mdl_Sanad_Date(Z_Date_K.Text) = False Then Exit Sub

        End Select


        If cNoe_Kharj = Zen_Noe_Check.V_Hesab Then
            If Z_SH1.Text = Nothing Then

                E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption)
                Exit Sub
            End If
        End If

        ' A zero debit is refused even when the voucher balances, so a cheque with no amount
        ' cannot be saved.
        If txtMande.z_Price <> 0 Or TxtBed.z_Price = 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", 2, Me.Text)
            Z_Multi1.CmdSNew.Focus()
            Exit Sub
        End If
        ' The buttons are told apart by Name; only cmdVosol asks S_Data to open the collection
        ' form afterwards.
        If sender.name = cmdVosol.Name Then
            S_Data(True)
        Else
            S_Data()
        End If

        txt_Hesab.Focus()


    End Sub
    ''' <summary>
    ''' Reloads the grid. When both the cheque and the voucher exist, it appends the voucher's
    ''' non-master K_SSanad lines to the temp table, numbered by ID_KSS and stamped with ID_SYS. If
    ''' that insert fails it returns before the totals are cleared and recomputed.
    ''' </summary>
    Public Sub SMA()

        If TableCode > 0 Then
            If Code_KS > 0 Then
                If E_Data.Sql_Command(Me, "INSERT INTO " & Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) " _
                                                   & "Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad " _
                                                     & "Where Is_Master = 0 And Code_KS =" & Val(Code_KS) & " Order By ID_KSS") = False Then Exit Sub
            End If
        End If
        TxtBed.Clear()
        TxtBes.Clear()
        txtMande.Clear()
        Z_Multi1.SMA()

        Call BED_BES()
    End Sub
    ''' <summary>
    ''' Any change to the price, to the grid or to TxtBed recomputes the totals.
    ''' </summary>
    Private Sub z_Price1_Z_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles z_Price1.Z_Change, Z_Multi1.z_Changhe, TxtBed.Z_Change
        Call BED_BES()
    End Sub
    ''' <summary>
    ''' Debit is always the cheque price. Credit is the grid's Mandeh in V_Kharj but the price
    ''' itself in V_Hesab, so V_Hesab always balances. For example, a price of 500 with Mandeh 300
    ''' gives a remainder of 200 in the debit colour, and Mandeh 700 gives 200 in the credit colour.
    ''' When the two are equal the remainder is 0 and takes the credit colour.
    ''' </summary>
    Private Sub BED_BES()
        TxtBes.z_Price = Z_Multi1.Mandeh
        If cNoe_Kharj = Zen_Noe_Check.V_Hesab Then TxtBes.z_Price = z_Price1.z_Price


        TxtBed.z_Price = z_Price1.z_Price
        txtMande.z_Price = Math.Abs(TxtBed.z_Price - TxtBes.z_Price)
        If TxtBed.z_Price - TxtBes.z_Price > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If
    End Sub

    ''' <summary>
    ''' Handles the KeyPress of txt_K_Babat and Z_KeyLost for the date, account, project and cost
    ''' controls; Enter walks the focus toward the save or new-line button.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        z_Hazineh2.Z_KeyLost, _
        Z_Project2.Z_KeyLost, txt_K_Babat.KeyPress, _
        Z_SH1.Z_KeyLost, _
        Z_Date_B.Z_KeyLost, _
        Z_Date_K.Z_KeyLost
        Dim SenderName As Object = sender.Name
        ' By De Morgan this is true only when the sender's name is txt_Serial, txt_Atf or
        ' txt_Hesab, and only then are keys limited to digits.
        If Not (SenderName <> txt_Serial.Name _
        AndAlso SenderName <> txt_Atf.Name) _
        OrElse SenderName = txt_Hesab.Name Then
            MouseKeybord.MDL_Num_Adad(e, "")
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then


            Select Case sender.Name

                Case txt_K_Babat.Name
                    Z_Date_K.Focus()

                Case Z_SH1.Name
                    Z_Date_B.Focus()

                Case Z_Date_B.Name
                    CmdSave.Focus()
                ' After the transfer date, focus skips project and cost entry when MDL_IS_Project
                ' or MDL_IS_Hazineh reports them off for this form.
                Case Z_Date_K.Name
                    If MDL_IS_Project(Me) Then
                        Z_Project2.Focus()
                    ElseIf MDL_IS_Hazineh(Me) Then
                        z_Hazineh2.Focus()
                    Else
                        Z_Multi1.CmdSNew.Focus()
                    End If

                Case Z_Project2.Name

                    If MDL_IS_Hazineh(Me) Then
                        z_Hazineh2.Focus()
                    Else
                        Z_Multi1.CmdSNew.Focus()
                    End If

                Case z_Hazineh2.Name
                    Z_Multi1.CmdSNew.Focus()

            End Select


        End If
    End Sub
    ''' <summary>
    ''' Fills the form from the cheque row. In V_Kharj it also creates the temp table and, when
    ''' editing, loads the existing lines. It then reads the voucher's master line to get the date,
    ''' account, project and cost. It returns early when either row is missing, and any runtime
    ''' error jumps to L0.
    ''' </summary>
    Public Sub L_Data()

        On Error GoTo L0
        Dim DB_Data As New DataSet
        Dim DB_Data2 As New DataSet
        E_Data.Open_Data(Me, DB_Data, "Select * from K_V_Check Where Code_VC = " & TableCode)
        ' Set before the row check, so a missing cheque row still leaves EditMode equal to
        ' IS_Edit.
        EditMode = IS_Edit
        With DB_Data.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub

            txt_Code.Text = .Rows(0)("Code_VC").ToString

            txt_Serial.Text = .Rows(0)("SN_VC").ToString
            Z_Date_SR.Text = .Rows(0)("Date_V").ToString
            Z_Date_TH.Text = .Rows(0)("Date_S").ToString
            z_Price1.z_Price = CDbl(.Rows(0)("Price"))
            ' Computed as soon as the price is known, so the totals are shown even if the method
            ' returns at the master-line check.
            Call BED_BES()

            Z_Sandogh.z_ID = .Rows(0)("Code_HS").ToString
            txt_Babat.Text = .Rows(0)("Babat").ToString
            txt_Hesab.Text = .Rows(0)("Code_HBV").ToString
            Z_Bank.z_ID = .Rows(0)("Code_K_Bank").ToString
            txt_Shobe.Text = .Rows(0)("Shobe").ToString
            txt_Atf.Text = .Rows(0)("ATF").ToString
            ' S_Data reads this index; index 3 selects the DG accounts of the bank.
            ComB_Noe.SelectedIndex = .Rows(0)("Modat").ToString
            Z_Project.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_Pr"))
            z_Hazineh.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_Hz"))

            Z_SH1.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_HB"))
            ' Val turns an empty or null code into 0, which later makes the master query find
            ' nothing.
            Code_KS = Val(DB_Data.Tables("DB").Rows(0)("Code_KS").ToString)
            Code_Shobe_Check = ESH_Public.Null_Load(.Rows(0)("Code_Shobe"))
            If cNoe_Kharj = Zen_Noe_Check.V_Kharj Then
                Me.Text = "انتقال چک دریافتی"
                ' SMA, CmdExit and S_Data all reuse this same name.
                Z_Multi1.z_Filde_Name = Mdl_TMP_Name(Name, True)
                ' Columns mirror those copied from K_SSanad, plus ID_SSP (the source ID_KSS) and
                ' RowNumber; S_Data reads the rows back in RowNumber order.
                E_Data.Open_Data(Me, DB_Data, "CREATE TABLE  " & Z_Multi1.z_Filde_Name & " (ID_KS bigint IDENTITY(1,1) NOT NULL," _
                                              & vbTab & "Code_KS bigint NULL," _
                                              & vbTab & "Code_H varchar(20) NOT NULL," _
                                              & vbTab & "Code_SF bigint NULL," _
                                              & vbTab & "Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ," _
                                              & vbTab & "Bed bigint NOT NULL ," _
                                              & vbTab & "Bes bigint NOT NULL ," _
                                              & vbTab & "Code_Pr smallint NULL," _
                                              & vbTab & "Code_Hz smallint NULL," _
                                              & vbTab & "BGN tinyint NOT NULL ," _
                                              & vbTab & "ID_Sys smallint NOT NULL," _
                                              & " ID_SSP bigint NULL," _
                                              & vbTab & "RowNumber smallint NOT NULL) " _
                                              )
                ' Only an edit copies the saved lines, so a new transfer starts with an empty
                ' grid.
                If IS_Edit = True Then
                    E_Data.Sql_Command(Me, "INSERT INTO " & Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) " _
                                        & "Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad " _
                                          & "Where Is_Master = 0 And Code_KS =" & Val(Code_KS) & " Order By ID_KSS")
                End If
                Z_Multi1.SMA()
            Else
                Me.Text = "نزد بانک"
            End If
            Dim ZN As mdls_Khazaneh.Zen_Noe_Check = .Rows(0)("Code_K_Noe")
        End With
        ' Reads the master line (Is_Master = 1) of the linked voucher.
        E_Data.Open_Data(Me, DB_Data2, "Select Date_KS,Sharh,Code_PR,Code_Hz,Code_GKS,K_Sanad.Code_KS,Code_HB From K_Sanad Inner Join K_SSanad On K_Sanad.Code_KS = K_SSanad.Code_KS Where Is_Master =1 And  K_Sanad.Code_KS =" & Code_KS)
        With DB_Data2.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub

            Code_GKS = .Rows(0)("Code_GKS")



            Code_KS = .Rows(0)("Code_KS").ToString
            ' When Mdl_Sanad_Auto_Edit returns True only CmdSave is disabled; cmdVosol is left as
            ' set by the constructor.
            If Mdl_Sanad_Auto_Edit(Me, "Code_KS", Code_KS) Then
                CmdSave.Enabled = False
            End If

            Select Case cNoe_Kharj

                Case Zen_Noe_Check.V_Hesab
                    ' The stored voucher date replaces today's date only when editing.
                    If IS_Edit Then Z_Date_B.Text = .Rows(0)("Date_KS").ToString
                    Z_SH1.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_HB"))

                Case Zen_Noe_Check.V_Kharj
                    If IS_Edit Then Z_Date_K.Text = .Rows(0)("Date_KS").ToString
                    Z_Project2.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_Pr"))
                    z_Hazineh2.z_ID = ESH_Public.Null_Load(.Rows(0)("Code_Hz"))


            End Select
        End With
        Call BED_BES()
        Exit Sub
L0:     Call E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    ''' <summary>
    ''' Builds six statements and runs them as one list through K_Sanad_Save_Trans. Code_KS_S is the
    ''' existing voucher in edit mode or a new code from Max_Data otherwise. The method returns
    ''' False when the account lookup or the save fails; the callers here ignore the result.
    ''' </summary>
    Private Function S_Data(Optional ByVal IS_Vosol As Boolean = False) As Boolean


        Dim SQl_Ins As String
        Dim SQL_Wh As String
        Dim SQL_Wh_Master As String
        Try
            With Me

                SQl_Ins = ""
                SQL_Wh = ""
                SQL_Wh_Master = ""
                Dim Sharh As String = ""
                Dim Sharh_K As String = ""
                Dim Date_Sanad As String = ""
                Dim Where_Find_Data As String = ""
                Dim CodeHB As Long = 0
                Select Case cNoe_Kharj

                    Case Zen_Noe_Check.V_Hesab
                        Sharh = "Sharh_V_Hesab"
                        Sharh_K = ""
                        Date_Sanad = .Z_Date_B.Text
                        ' Find_Dual_Data returns the first column, later written as Code_H, and
                        ' fills CodeHB, later written as Code_SF.
                        Select Case .ComB_Noe.SelectedIndex
                            Case 3
                                Where_Find_Data = E_Data.Find_Dual_Data(Me, "SELECT Code_H_DG,Code_SF_DG FROM K_HBank Where Code_HB =" & .Z_SH1.z_ID, CodeHB, Nothing)
                            Case Else

                                Where_Find_Data = E_Data.Find_Dual_Data(Me, "SELECT Code_H_AD, Code_SF_AD FROM K_HBank Where Code_HB =" & .Z_SH1.z_ID, CodeHB, Nothing)
                        End Select

                        ' An empty result means the account columns are not set, so nothing is
                        ' written.
                        If Where_Find_Data = Nothing Then
                            E_Error.MDL_MsgBox("اطلاعات تعریف صندوق کامل وارد نشده است")
                            Return False

                        End If

                    Case Zen_Noe_Check.V_Kharj
                        Sharh = "Sharh_V_Kharj"

                        Sharh_K = .txt_K_Babat.Text
                        Date_Sanad = .Z_Date_K.Text

                End Select
                Dim Code_KS_S As Long = Me.Code_KS
                ' Sharh first holds the K_Setting column name, then that column's template. Each
                ' placeholder is replaced with form text: for example, "@CODE@ @BANK@" with serial
                ' 123 and bank X becomes "123 X". A space is then appended and quotes are doubled
                ' for SQL.
                Sharh = E_Data.Find_Data(Me, "Select " & Sharh & " From K_Setting")

                Sharh = Replace(Sharh, "@CODE@", .txt_Serial.Text)
                Sharh = Replace(Sharh, "@SHOBE@", .txt_Shobe.Text)
                Sharh = Replace(Sharh, "@HESAB@", .txt_Hesab.Text)
                Sharh = Replace(Sharh, "@BANK@", .Z_Bank.Text)
                Sharh = Replace(Sharh, "@DATE_T@", .Z_Date_TH.Text)
                Sharh = Replace(Sharh, "@DATE_S@", .Z_Date_SR.Text)
                Sharh = Replace(Sharh, "@BABAT@", .txt_Babat.Text)
                Sharh = Replace(Sharh, "@SANDOGH@", .Z_Sandogh.Text)
                Sharh = Replace(Sharh, "@NOE@", .ComB_Noe.Text)
                Sharh = Replace(Sharh, "@BABAT_K@", .txt_K_Babat.Text)
                Sharh = Replace(Sharh, "@DATE_K@", .Z_Date_K.Text)
                Sharh = Replace(Sharh, "@DATE_B@", .Z_Date_B.Text)
                Sharh = Sharh & " "
                Sharh = Replace(Sharh, "'", "''")
                ' An update keeps the voucher code; an insert writes a new row whose Code_GKS
                ' receives Me.Code_KS, the voucher linked before, and whose Code_Shobe is Null
                ' when no branch was loaded.
                If EditMode Then

                    SQl_Ins = "   Update K_Sanad Set "
                    SQl_Ins = SQl_Ins & "  Code_VC = " & Val(.txt_Code.Text) & " "
                    SQl_Ins = SQl_Ins & " ,Date_KS ='" & _
                                         Replace(Date_Sanad, "'", "''") & "' "

                    SQl_Ins = SQl_Ins & " ,Date_KV ='" & _
                                         Replace(.Z_Date_SR.Text, "'", "''") & "' "

                    SQl_Ins = SQl_Ins & " ,Sharh_KS ='" & _
                                        Sharh & "' "


                    SQl_Ins = SQl_Ins & " ,Code_User= " & ESH_User.z_User.Code_User & " "
                    SQl_Ins = SQl_Ins & " ,BGN = " & 1 & " "
                    SQl_Ins = SQl_Ins & " ,Code_K_Noe = " & cNoe_Kharj & " "
                    SQl_Ins = SQl_Ins & " ,ID_Sys= " & ID_SYS & " "
                    SQl_Ins = SQl_Ins & "  Where Code_KS = " & Me.Code_KS

                Else
                    Code_KS_S = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
                    SQl_Ins = "INSERT INTO K_Sanad" & _
                                                    " (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
                    SQl_Ins = SQl_Ins & " VALUES( "
                    SQl_Ins = SQl_Ins & Code_KS_S
                    SQl_Ins = SQl_Ins & ",'" & Replace(Date_Sanad, "'", "''") & "' "

                    SQl_Ins = SQl_Ins & ",'" & Replace(.Z_Date_SR.Text, "'", "''") & "' "

                    SQl_Ins = SQl_Ins & ",'" & Sharh & "' "


                    SQl_Ins = SQl_Ins & ", " & ESH_User.z_User.Code_User & " "
                    SQl_Ins = SQl_Ins & ", " & 1 & " "
                    SQl_Ins = SQl_Ins & ", " & cNoe_Kharj & " "
                    SQl_Ins = SQl_Ins & ", " & ID_SYS & " "
                    SQl_Ins = SQl_Ins & ", " & Me.Code_KS
                    SQl_Ins = SQl_Ins & ", " & IIf(Val(Code_Shobe_Check) = 0, "Null", Code_Shobe_Check)
                    SQl_Ins = SQl_Ins & ")"
                End If

                Dim SQl_Ins2 As String


                ' Links the cheque to the voucher; Code_HB is written only when an account is
                ' shown.
                SQl_Ins2 = "  Update K_V_Check Set "
                SQl_Ins2 = SQl_Ins2 & " BGN      =" & 1
                SQl_Ins2 = SQl_Ins2 & " ,Code_KS  =" & Code_KS_S
                SQl_Ins2 = SQl_Ins2 & " ,Code_K_Noe = " & cNoe_Kharj
                If .Z_SH1.Text <> "" Then
                    SQl_Ins2 = SQl_Ins2 & " ,Code_HB = " & ESH_Public.Null_Save(.Z_SH1.z_ID)
                End If

                SQl_Ins2 = SQl_Ins2 & " Where Code_VC = " & TableCode


                Dim SQl_Ins3 As String


                ' The back-link from voucher to cheque; only V_Hesab also stores the account.
                SQl_Ins3 = "Update K_Sanad Set Code_VC =" & TableCode & IIf(cNoe_Kharj = Zen_Noe_Check.V_Hesab, " ,Code_HB= " & .Z_SH1.z_ID, "") & " Where Code_KS =" & Code_KS_S


                Dim Code_FKS As Long = 0

                Dim SQlDem As String
                ' Runs before both inserts in the list below, so an edit rewrites every line of
                ' the voucher instead of duplicating it.
                SQlDem = "Delete From K_SSanad Where Code_KS= " & Code_KS_S

                Dim SQl_Del As Object = E_Data.Find_Dual_Data(Me, "Select Code_FKS,Code_KS From K_V_Check Where Code_VC = " & TableCode, Code_FKS, Nothing)

                ' Copies the master lines of the voucher held in Code_FKS with Bed and Bes
                ' swapped, since the column lists are crossed, and uses the transfer description
                ' as the line text.
                Dim SQLAdd As String = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master) Select " & Code_KS_S & ", Code_H, Code_SF, '" & Replace(Sharh_K, "'", "''") & "', Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master From K_SSanad Where Is_Master = 1 AND Code_KS = " & Code_FKS
                Dim SQLAdd_Master As String
                ' V_Hesab adds one debit line of the cheque price on the bank account found above;
                ' V_Kharj copies every temp-table line in RowNumber order. Both write Is_Master 0.
                Select Case cNoe_Kharj

                    Case Zen_Noe_Check.V_Hesab
                        SQLAdd_Master = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) Values ( " _
                                       & Code_KS_S & ", '" _
                                       & Where_Find_Data & "', " _
                                       & ESH_Public.Null_Save(CodeHB) & ", '" _
                                       & Replace(Me.txt_K_Babat.Text, "'", "''") & "', " _
                                       & .z_Price1.z_Price & ", " _
                                       & 0 & ", " _
                                       & ESH_Public.Null_Save(Val(.Z_Project.z_ID)) & ", " _
                                       & ESH_Public.Null_Save(Val(.z_Hazineh.z_ID)) & ",  1 ,0) "

                    Case Zen_Noe_Check.V_Kharj
                        SQLAdd_Master = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) " _
                                        & "Select " & Code_KS_S _
                                        & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz,  BGN,0 From " & .Z_Multi1.z_Filde_Name _
                                        & " Order By ROWNUMBER"
                End Select


                ' If the transaction fails, the method returns before the SMS, the log entry and
                ' the DialogResult.
                If K_Sanad_Save_Trans(Me, Code_KS_S, Date_Sanad, New String() {SQl_Ins, SQl_Ins2, SQl_Ins3, SQlDem, SQLAdd, SQLAdd_Master}, Code_Shobe_Check) = False Then Return False
                ''''''''''''''''''''''''' ارسال اس ام اس
                If cNoe_Kharj = Zen_Noe_Check.V_Kharj Then
                    Call Mdl_K_SMS(Me, "VN", Code_KS_S, Me.txt_Serial.Text, Me.Z_Date_SR.Text)
                End If
            End With
            ESH_Public.User_Log(4, txt_Code.Z_Val(), Me.Text)
            ' Yes tells the caller a save happened; on a form shown with ShowDialog it also closes
            ' the form.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            If IS_Vosol = True Then
                ' The collection form gets the cheque code and the bank date, and the method
                ' returns True once that form is closed.
                Dim Form_Vosol As New Frm_K_Vosol(Zen_Noe_Check.V_Hesab_Vosol, TableCode, Z_Date_B.Text)
                Form_Vosol.ShowDialog(Me)
                Form_Vosol.Dispose()
                Return True
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me)
        End Try
    End Function


    ''' <summary>
    ''' A new grid line starts with the cheque price and the transfer description.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Z_Multi1.z_tmp_Price = z_Price1.z_Price
        Z_Multi1.z_tmp_Matn = txt_K_Babat.Text
    End Sub


End Class
