' Records one internet deposit together with its accounting voucher. SMA creates a per-form
' temporary table that the Z_Multi1 grid edits as the voucher's detail lines, and for a saved
' record (TableCode > 0) it fills that table from the stored K_SSanad rows before L_data fills the
' header fields. BED_BES takes the debit total from the grid and the credit from the entered
' price, and puts their absolute difference in txtMande. CmdSave_Click lets S_Data run only when
' that difference is zero. S_Data builds six SQL statements and passes them in order to a single
' save call, and the exit button drops the temporary table.
Imports RALVELIN.Tools

Public Class Frm_K_Internet

    ''' <summary>
    ''' Code_KI of the record being edited, with zero for a new entry; S_Data also uses it to
    ''' exclude the record itself from the duplicate-number check.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String

    ''' <summary>
    ''' Only L_data sets this, and only when the record row is found; S_Data uses it to choose
    ''' UPDATE statements over INSERT statements.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' Voucher key that links K_Internet to K_Sanad and K_SSanad. SMA reads it for an existing
    ''' record, and S_Data takes the next max value for a new one and resets it after a successful
    ''' save.
    ''' </summary>
    Private Code_KS As Long

    ''' <summary>
    ''' Used only to run the CREATE TABLE statement in SMA, and disposed on exit.
    ''' </summary>
    Private DB_Adp As New Data.SqlClient.SqlDataAdapter
    Private DB_Data As New Data.DataSet


    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Runs Del_Filde with the temporary table name held by Z_Multi1, so the table created in SMA
    ''' is removed when the form is left through this button.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.Close()
        E_Data.Sql_Command(Me, "Del_Filde '" & Me.Z_Multi1.z_Filde_Name & "'", True, "", Nothing)
        DB_Data.Dispose()
        DB_Adp.Dispose()
    End Sub
    ''' <summary>
    ''' Without voucher-edit permission, CmdSave is both hidden and disabled; CmdSave_Click checks
    ''' exactly these two properties, so the form becomes view-only.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If MdlsPoblic.RALVELIN_User.z_User.Sanad_Edit = False Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            Me.CmdSave.Enabled = False
            Me.CmdSave.Visible = False

        End If
        MDLs_Shobe.Shobe_Load(Me.Z_SH_Shobe)

    End Sub

    ''' <summary>
    ''' For an existing record, SMA must run before L_data so that Code_KS is found and the grid is
    ''' filled before the header fields load. For a new record, the current date and the next
    ''' Code_KI (max plus 1) are filled in.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        mdls_Khazaneh.MDL_K_Load_Sharhs(Me, Me.txt_Babat)

        If TableCode > 0 Then
            Call SMA()
            Call L_data()
        Else
            Call SMA()
            Me.Z_Date2.Text = MdlsPoblic.MeDate
            Me.txtCode.Text = E_Data.Max_Data(Me, "K_Internet", "Code_KI", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' In branch mode, a new record's code is taken again at save time instead of keeping the
        ' value assigned at load.
        If Mdls_Sarresid.IS_Shobe And Me.TableCode = 0 Then
            Me.txtCode.Text = E_Data.Max_Data(Me, "K_Internet", "Code_KI", 1)
        End If

        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then Exit Sub

        ' A false result from Mdl_Sanad_Date stops the save before any field checks run.
        If Mdls_Sanad.Mdl_Sanad_Date(Me.Z_Date2.Text) = False Then Exit Sub


        ' Only the first failing check reports and stops. For example, grid debit 500 with price
        ' 500 gives a remainder of 0 and passes, while price 450 leaves 50, shows the imbalance
        ' message and focuses the grid's new-row button.
        If Val(Me.txtCode.Text) = 0 Then
            E_Error.EmptyError(Me.txtCode, Me.Label2.Text, "")
        ElseIf Me.Z_SH1.Text = vbNullString Then
            E_Error.EmptyError(Me.Z_SH1, Me.Z_SH1.z_Caption, "")

        ElseIf Me.z_Price1.z_Price < 1 Then
            E_Error.EmptyError(Me.z_Price1, Me.Label6.Text, "")

        ElseIf Me.txtMande.z_Price <> 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", CType(2, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox), Me.Text)
            Me.Z_Multi1.CmdSNew.Focus()

        Else

            ' Branch validation runs last, just before saving.
            If Me.Z_SH_Shobe.Check_Validate = False Then Exit Sub


            Call S_Data()
            Me.txtCode.Focus()
        End If


    End Sub
    ''' <summary>
    ''' Builds the temporary detail table, loads any saved lines into it, resets the totals and
    ''' refreshes the grid.
    ''' </summary>
    Public Sub SMA()
        Dim BGN As String = ""
        Dim Code_sf As Long = 0
        ' Mdl_TMP_Name derives the table name from the form name, and Z_Multi1 keeps it for
        ' reading the lines in S_Data and for dropping the table on exit.
        Me.Z_Multi1.z_Filde_Name = Mdls_Sarresid.Mdl_TMP_Name(Me.Name, True)

        ' The columns mirror K_SSanad's detail columns, plus an identity ID_KS and a RowNumber
        ' that keeps the display and save order of the lines.
        Dim QSTR As String = "CREATE TABLE  " & Me.Z_Multi1.z_Filde_Name & " (ID_KS bigint IDENTITY(1,1) NOT NULL," & _
                                    "	Code_KS bigint NULL," & _
                                    "	Code_H varchar(20) NOT NULL," & _
                                    "	Code_SF bigint NULL," & _
                                    "	Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ," & _
                                    "	Bed bigint NOT NULL ," & _
                                    "	Bes bigint NOT NULL ," & _
                                    "	Code_Pr smallint NULL," & _
                                    "	Code_Hz smallint NULL," & _
                                    "	BGN tinyint NOT NULL ," & _
                                    "	ID_Sys smallint NOT NULL, ID_SSP bigint NULL," & _
                                    "	RowNumber smallint NOT NULL) "

        ' If the table cannot be created, the method returns before the grid is set up.
        If E_Data.Open_Data(Me, DB_Data, QSTR, DB_Adp, "DB") = False Then Exit Sub


        If Me.TableCode > 0 Then
            Code_KS = E_Data.Find_Data(Me, "Select Code_KS From K_Internet Where Code_KI = " & Me.TableCode)
            If Code_KS > 0 Then
                ' Only rows with Is_Master = 0 are copied, so the bank line that S_Data writes
                ' with Is_Master 1 stays out of the grid. ROW_NUMBER over ID_KSS keeps the saved
                ' order: IDs 17, 20, 25 become rows 1, 2, 3, and ID_KSS is kept in ID_SSP.
                QSTR = "INSERT INTO " & Me.Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad Where Is_Master = 0 And Code_KS =" & Val(Code_KS) & " Order By ID_KSS"
                If E_Data.Sql_Command(Me, QSTR, True, "", Nothing) = False Then Exit Sub
            End If
        End If

        ' Totals are cleared before Z_Multi1.SMA reloads the grid, and its change event then
        ' recomputes them.
        TxtBed.Clear()
        TxtBes.Clear()
        Me.txt_Erj.Clear()
        Me.txt_Pey.Focus()

        Me.txtMande.Clear()
        Me.Z_Multi1.SMA()
        ' For an existing voucher, a true result from Mdl_Sanad_Auto_Edit disables saving.
        If Code_KS > 0 Then
            If Mdls_Sanad.Mdl_Sanad_Auto_Edit(Me, "Code_KS", Code_sf) Then Me.CmdSave.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Changes to the price, the debit total or the grid all recompute the balance.
    ''' </summary>
    Private Sub z_Price1_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles z_Price1.Z_Change, TxtBed.Z_Change, Z_Multi1.z_Changhe
        Call BED_BES()
    End Sub
    ''' <summary>
    ''' Example: grid Mandeh 1200 with price 1000 shows 200 in the debit colour, and price 1500
    ''' shows 300 in the credit colour. A zero difference also takes the credit colour.
    ''' </summary>
    Private Sub BED_BES()
        TxtBed.z_Price = Me.Z_Multi1.Mandeh
        TxtBes.z_Price = Me.z_Price1.z_Price
        txtMande.z_Price = Math.Abs(TxtBed.z_Price - TxtBes.z_Price)
        If TxtBed.z_Price - TxtBes.z_Price > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If
    End Sub

    Private Sub txt_Babat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Babat.KeyDown
        ' Enter moves on only when a description has been typed.
        If e.KeyCode = Keys.Enter Then
            If sender.text <> "" Then
                Me.ComB_Noe.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter walks the focus through a fixed order: code, date, price, bank, description, type,
    ''' tracking, referral, then the project and cost fields only when MDL_IS_Project or
    ''' MDL_IS_Hazineh returns true, ending at the grid's new-row button. Price must be above zero
    ''' and bank and description non-empty before the focus moves on.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles z_Price1.Z_KeyLost, Z_SH1.Z_KeyLost, _
        Z_Date2.Z_KeyLost, txtCode.KeyPress, txt_Babat.KeyPress, Z_Project.Z_KeyLost, ComB_Noe.KeyPress, z_Hazineh.Z_KeyLost, txt_Erj.KeyPress, txt_Pey.KeyPress
        ' MDL_Num_Adad filters the code field's keystrokes.
        If sender.Name = Me.txtCode.Name Then MouseKeybord.MDL_Num_Adad(e, "")

        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.Name

                Case Me.txtCode.Name
                    Me.Z_Date2.Focus()
                Case Me.Z_Date2.Name
                    Me.z_Price1.Focus()
                Case Me.z_Price1.Name
                    If Me.z_Price1.z_Price > 0 Then Me.Z_SH1.Focus()
                Case Me.Z_SH1.Name
                    If Me.Z_SH1.Text <> "" Then Me.txt_Babat.Focus()
                Case Me.txt_Babat.Name
                    If sender.text <> "" Then
                        Me.ComB_Noe.Focus()
                    End If
                Case Me.ComB_Noe.Name
                    Me.txt_Pey.Focus()
                Case Me.txt_Pey.Name
                    Me.txt_Erj.Focus()
                Case Me.txt_Erj.Name
                    If Mdls_Sanad.MDL_IS_Project(Me) Then
                        Me.Z_Project.Focus()
                    ElseIf Mdls_Sanad.MDL_IS_Hazineh(Me) Then
                        Me.z_Hazineh.Focus()
                    Else
                        Me.Z_Multi1.CmdSNew.Focus()
                    End If
                Case Me.Z_Project.Name
                    If Mdls_Sanad.MDL_IS_Hazineh(Me) Then
                        Me.z_Hazineh.Focus()
                    Else
                        Me.Z_Multi1.CmdSNew.Focus()
                    End If
                Case Me.z_Hazineh.Name
                    Me.Z_Multi1.CmdSNew.Focus()
            End Select
        End If
    End Sub


    Public Sub L_data()
        ' Any failure while loading jumps to L0 and is reported through Error_Box.
        On Error GoTo L0
        Dim dataSet As New System.Data.DataSet
        If E_Data.Open_Data(Me, dataSet, "Select * from K_Internet Where Code_KI = " & Me.TableCode, Nothing, "DB") = False Then Exit Sub
        Dim Datas As System.Data.DataTable
        Datas = dataSet.Tables("DB")
        ' With no matching row, EditMode stays False, so a later save inserts instead of updating.
        If Datas.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Column 0 is read by position as the record code.
        Me.txtCode.Text = Datas.Rows(0).Item(0).ToString
        Me.Z_Date2.Text = Datas.Rows(0).Item("Date_KI").ToString
        Me.z_Price1.z_Price = Datas.Rows(0).Item("Price").ToString
        Me.Z_SH1.z_ID = Datas.Rows(0).Item("Code_HB").ToString
        Me.txt_Babat.Text = Datas.Rows(0).Item("Babat").ToString
        ' Null_Load is applied to the nullable columns before they are assigned to the controls.
        Me.Z_Project.z_ID = RALVELIN_Public.Null_Load(Datas.Rows(0).Item("Code_Pr"))
        Me.z_Hazineh.z_ID = RALVELIN_Public.Null_Load(Datas.Rows(0).Item("Code_Hz"))
        Me.txt_Pey.Text = RALVELIN_Public.Null_Load(Datas.Rows(0).Item("Peyghiry"))
        Me.txt_Erj.Text = RALVELIN_Public.Null_Load(Datas.Rows(0).Item("Erja"))
        ' Noe_V is stored as the combo index, the same value S_Data writes back.
        Me.ComB_Noe.SelectedIndex = Datas.Rows(0).Item("Noe_V")
        Me.Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(Datas.Rows(0).Item("Code_Shobe"))
        Datas = Nothing
        ' Recomputes the balance now that the price has been loaded.
        Call BED_BES()
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Returns True only after the transaction save succeeds. A duplicate number or a failed save
    ''' call returns False, and the error path through L0 ends without setting the result.
    ''' </summary>
    Private Function S_Data() As Boolean

        On Error GoTo L0
        Dim Sarh1 As String = ""
        Dim Sharh2 As String = ""
        Dim Sharh3 As String = ""
        Dim Sharh4 As String = ""
        Dim Bed As Double
        Dim Bes As Double
        Dim qSSanad As String = ""
        Dim qSanad As String = ""
        Dim qSSanad_KL As String = ""
        Dim Shobe_SH As String = ""
        Dim Code_SH As Long = 0

        ' The record's own code is excluded, so editing record 15 and keeping code 15 passes, but
        ' changing it to 16 when a row with code 16 exists stops the save.
        If E_Data.Find_Data(Me, "Select Code_KI From K_Internet Where Code_KI = " & Val(Me.txtCode.Text) & " And Code_KI <> " & Val(Me.TableCode)) <> Nothing Then
            E_Error.MDL_MsgBox("شماره فيش واريزي شما تكراري است", CType(1, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox), Me.Text)
            Me.txtCode.Focus()
            Exit Function
        End If
        ' Reads the bank's Code_H_MJ as the return value and the second column into Code_SH; these
        ' become the account fields of the master bank line.
        Shobe_SH = E_Data.Find_Dual_Data(Me, "SELECT Code_H_MJ, Code_SF_MJ" & _
                                                " FROM K_HBank Where Code_HB =" & Val(Me.Z_SH1.z_ID), Code_SH, Nothing, Nothing, Nothing, Nothing, Nothing)

        ' Placeholders in the description template from K_Setting are replaced by form values.
        ' @ERJA@ and @PEYGHIRY@ go through Val, so non-numeric text there becomes 0.
        Sharh4 = E_Data.Find_Data(Me, "Select Sharh_I_Internet From K_Setting")
        ' The bank line carries the price as credit and a debit of 0, and the grid lines supply
        ' the debits that balance it.
        Bes = Me.z_Price1.z_Price
        Bed = 0
        Sharh4 = Replace(Sharh4, "@CODE@", Me.txtCode.Text)
        Sharh4 = Replace(Sharh4, "@BABAT@", Me.txt_Babat.Text)
        Sharh4 = Replace(Sharh4, "@DATE_S@", Me.Z_Date2.Text)
        Sharh4 = Replace(Sharh4, "@BANK@", Me.Z_SH1.Text)
        Sharh4 = Replace(Sharh4, "@ERJA@", Val(Me.txt_Erj.Text))
        Sharh4 = Replace(Sharh4, "@PEYGHIRY@", Val(Me.txt_Pey.Text))

        Sharh4 = Sharh4 & " "

        ' Edit path: the existing K_Sanad header and K_Internet row are updated in place and
        ' Code_KS stays unchanged; both paths write BGN 1 and Code_K_Noe 40.
        If Me.EditMode Then
            Sarh1 = "  Update K_Sanad Set "
            Sarh1 &= " Code_KI = " & Val(Me.txtCode.Text) & " "
            Sarh1 &= " ,Date_KS ='" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sarh1 &= " ,Date_KV ='" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sarh1 &= " ,Sharh_KS ='" & Replace(Sharh4, "'", "''") & "' "
            Sarh1 &= " ,Code_User= " & RALVELIN_User.z_User.Code_User & " "
            Sarh1 &= " ,BGN = " & 1 & " "
            Sarh1 &= " ,Code_K_Noe = " & 40 & " "
            Sarh1 &= " ,ID_Sys= " & ID_SYS & " "
            Sarh1 &= " Where Code_KS = " & Me.Code_KS

            Sharh2 = " Update K_Internet Set "
            Sharh2 &= "  Code_KI =  " & Val(Me.txtCode.Text)
            Sharh2 &= " ,Date_KI = '" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sharh2 &= " ,Price =  " & Me.z_Price1.z_Price
            Sharh2 &= " ,Code_HB =  " & Val(Me.Z_SH1.z_ID)
            Sharh2 &= " ,Code_Pr =  " & RALVELIN_Public.Null_Save(Val(Me.Z_Project.z_ID))
            Sharh2 &= " ,Code_Hz =  " & RALVELIN_Public.Null_Save(Val(Me.z_Hazineh.z_ID))
            Sharh2 &= " ,Babat = '" & Replace(Me.txt_Babat.Text, "'", "''") & "' "
            Sharh2 &= " ,Noe_V = " & Me.ComB_Noe.SelectedIndex & " "
            Sharh2 &= " ,Peyghiry = " & Val(Me.txt_Pey.Text) & " "
            Sharh2 &= " ,Erja = " & Val(Me.txt_Erj.Text) & " "
            Sharh2 &= " ,BGN = 1 "

            Sharh2 &= " ,Code_KS =  " & Me.Code_KS
            Sharh2 &= " ,Code_Shobe = " & Me.Z_SH_Shobe.Null_String
            Sharh2 &= " Where Code_KI = " & Me.TableCode
        Else
            ' New path: the next Code_KS is taken from the max and also written as Code_GKS.
            Me.Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
            Sarh1 = "INSERT INTO K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            Sarh1 &= " VALUES( "
            Sarh1 &= Me.Code_KS
            Sarh1 &= ",'" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sarh1 &= ",'" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sarh1 &= ",'" & Replace(Sharh4, "'", "''") & "' "
            Sarh1 &= ", " & RALVELIN_User.z_User.Code_User & " "
            Sarh1 &= ", " & 1 & " "
            Sarh1 &= ", " & 40 & " "
            Sarh1 &= ", " & ID_SYS & " "
            Sarh1 &= ", " & Me.Code_KS
            Sarh1 &= "," & Me.Z_SH_Shobe.Null_String
            Sarh1 &= ")"

            Sharh2 = " Insert Into K_Internet (Code_KI,Date_KI,Price,Code_HB,Code_Pr,Code_Hz,Babat,BGN,Code_KS,Noe_V,Peyghiry,Erja,Code_Shobe) Values "
            Sharh2 &= " (   " & Val(Me.txtCode.Text)
            Sharh2 &= " , '" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sharh2 &= " ,  " & Me.z_Price1.z_Price
            Sharh2 &= " ,  " & Val(Me.Z_SH1.z_ID)
            Sharh2 &= " ,  " & RALVELIN_Public.Null_Save(Val(Me.Z_Project.z_ID))
            Sharh2 &= " ,  " & RALVELIN_Public.Null_Save(Val(Me.z_Hazineh.z_ID))
            Sharh2 &= " , '" & Replace(Me.txt_Babat.Text, "'", "''") & "' "
            Sharh2 &= " , " & 1
            Sharh2 &= " ,  " & Me.Code_KS
            Sharh2 &= " ,  " & Me.ComB_Noe.SelectedIndex & " "
            Sharh2 &= " ,  " & Val(Me.txt_Pey.Text) & " "
            Sharh2 &= " ,  " & Val(Me.txt_Erj.Text) & " "
            Sharh2 &= " ,  " & Me.Z_SH_Shobe.Null_String
            Sharh2 &= ")"

        End If
        ' Sharh3 sets Code_KI on the voucher, which the INSERT into K_Sanad leaves out. The detail
        ' lines are deleted before the master line and the grid lines are inserted, so an edit
        ' replaces the lines rather than adding duplicates, and the grid lines are copied in
        ' ROWNUMBER order.
        Sharh3 = "Update K_Sanad Set Code_KI =" & Val(Me.txtCode.Text) & " Where Code_KS =" & Me.Code_KS
        qSSanad = "Delete From K_SSanad Where Code_KS= " & Me.Code_KS
        qSanad = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) Values ( " & Code_KS & ", '" & Shobe_SH & "', " & _
                      RALVELIN_Public.Null_Save(Code_SH) & ", '" & _
                      Replace(Me.txt_Babat.Text, "'", "''") & "', " & _
                       Bed & ", " & _
                       Bes & ", " & _
                       RALVELIN_Public.Null_Save(Val(Me.Z_Project.z_ID)) & ", " & _
                       RALVELIN_Public.Null_Save(Val(Me.z_Hazineh.z_ID)) & ",  1 ,1) "

        qSSanad_KL = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN) Select " & Me.Code_KS & ", Code_H, Code_SF, Sharh, Bed , Bes, Code_Pr, Code_Hz,  BGN From " & Me.Z_Multi1.z_Filde_Name & " Order By ROWNUMBER"

        ' All six statements go to K_Sanad_Save_Trans together with the date and the branch, in
        ' the order header, record, link, delete, master line, grid lines.
        If mdls_Khazaneh.K_Sanad_Save_Trans(Me, Me.Code_KS, Me.Z_Date2.Text, New String() {Sarh1, Sharh2, Sharh3, qSSanad, qSanad, qSSanad_KL}, Z_SH_Shobe.z_ID) = False Then Return False
        ' The saved description is added to the shared suggestion list, and the list is reassigned
        ' to txt_Babat.
        mdls_Khazaneh.K_Sharh_Sanad.Add(Me.txt_Babat.Text)
        Me.txt_Babat.AutoCompleteCustomSource = mdls_Khazaneh.K_Sharh_Sanad
        mdls_Khazaneh.Mdl_K_SMS(Me, "KI", Me.Code_KS, Val(Me.txtCode.Text), Me.Z_Date2.Text)
        Me.Code_KS = Nothing

        ' Logs the save, then DialogResult Yes signals success to the caller.
        RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.uls_Edit, Me.txtCode.Text, Me.Text)

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True

' Error path for any failure after On Error; Error_Box reports it with S_Data and the form
' caption.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")


    End Function

    ''' <summary>
    ''' A new grid row receives the current price and description through z_tmp_Price and
    ''' z_tmp_Matn.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Me.Z_Multi1.z_tmp_Price = Me.z_Price1.z_Price
        Me.Z_Multi1.z_tmp_Matn = Me.txt_Babat.Text
    End Sub
End Class
