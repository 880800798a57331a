' Lets a user create or edit one voucher: a header row in HS_Sanad and its debit/credit lines in
' HS_SSanad. SMA copies the stored lines into a per-form temporary table, and every grid add, edit
' or delete goes only to that table. S_Data later writes the header and replaces the stored lines
' with the staged ones inside one transaction. Closing drops the temp table and starts Timer1,
' whose tick opens the voucher picked by the previous/next buttons. SMA needs Code_Sanad set
' first, and it needs Name_TMP_Data empty when a fresh temp table is wanted.
Imports ESH.Public
Imports ESH.Tools
Imports ESH.Data
Imports ESH.Error


Public Class Frm_HS_Sanad_L
    Public TableName As String
    Public TableCode As Long
    Private EditMode As Boolean = False
    Private Find_Num As String
    Private StrFind As String
    Private isMid As Boolean
    ''' <summary>
    ''' Name of the temp table that holds the staged lines. When empty, the next SMA call creates
    ''' and fills it. FrmClosing and Empty drop it.
    ''' </summary>
    Protected Name_TMP_Data As String
    Public isSelect As Boolean
    ''' <summary>
    ''' True once staged lines differ from what is stored; SS_Data, grid deletes and SMA refreshes
    ''' set it, and a successful S_Data clears it. FrmClosing uses it to decide whether to warn.
    ''' </summary>
    Public isSave As Boolean
    ''' <summary>
    ''' Used only by SMA's CREATE TABLE call and disposed on closing.
    ''' </summary>
    Private DB_Adp As New SqlClient.SqlDataAdapter
    Private DB_Data As New DataSet
    ''' <summary>
    ''' Set after any successful save so that closing returns DialogResult.Yes.
    ''' </summary>
    Private is_Save_Form As Boolean
    ''' <summary>
    ''' Number of the voucher being edited; 0 means a new voucher. S_Data inserts when it is 0 and
    ''' otherwise updates the row with this number.
    ''' </summary>
    Protected Code_Sanad As Long
    Private Code_Sabt As Long
    ''' <summary>
    ''' Column keys of the grid. The Persian ones are also the captions that SMA gives as aliases,
    ''' and MSH_UpdatingCell matches on them. The rest name hidden columns.
    ''' </summary>
    Dim XX_Sharh As String = "شرح"
    Dim XX_Code_KS As String = "Code_KS"
    Dim XX_Code_FA As String = "Code_FA"
    Dim XX_ID_SS As String = "ID_SS"
    Dim XX_Source As String = "Source"
    Dim XX_ID_Mach As String = "ID_Mach"
    Dim XX_Code_KH As String = "Code_KH"
    Dim XX_ID_A_RI As String = "ID_A_RI"
    Dim XX_ID_SH As String = "ID_SH"
    Dim XX_ID_SSp As String = "ID_SSp"
    Dim XX_Code_H As String = "کد حساب"
    Dim XX_Code_SF As String = "کد سرفصل"
    Dim XX_Bed As String = "بدهکار"
    Dim XX_Bes As String = "بستانکار"
    Dim XX_Code_Pr As String = "پروژه"
    Dim XX_Code_Hz As String = "هزینه"
    Dim xSave_Print As Boolean
    ''' <summary>
    ''' Voucher number to open after this form closes. The previous/next buttons set it, a cancelled
    ''' close resets it to 0, and Timer1_Tick reads it.
    ''' </summary>
    Dim xCode_S_PN As Long
    ''' <summary>
    ''' The order of the staged lines in the grid and as saved: ID_SS, the order they were staged in.
    ''' Frm_HS_Sanad puts them by their place (RowNumber).
    ''' </summary>
    Protected Sabt_Order As String = "ID_SS"

    ''' <summary>
    ''' Warns only when there are rows, unsaved staged changes and a visible save button. If the
    ''' user does not confirm, the close is cancelled and the pending previous/next number is
    ''' dropped so no other voucher opens.
    ''' </summary>
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MSH.RowCount > 0 And isSave And CmdSave.Visible = True Then
            If E_Error.MDL_MsgBox("اين سند ذخيره نشده است آيا مايل به خروج هستيد؟", ESH_Error.Noe_Msgbox.Question_, "", ESH_Error.Noe_Button.OK_) <> MsgBoxResult.Yes Then
                xCode_S_PN = 0
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' The temp table is dropped before the adapter and dataset are disposed; this runs on
        ' every close that is not cancelled.
        E_Data.Sql_Command(Me, "Drop Table " & Name_TMP_Data)
        DB_Data.Dispose()
        DB_Adp.Dispose()
        ' Timer1_Tick runs after this handler and opens xCode_S_PN when it is above 0.
        Timer1.Enabled = True
        If is_Save_Form Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Code_Sanad 0 opens a blank voucher; any other value loads that voucher in Frm_Load.
    ''' </summary>
    Public Sub New(ByVal Code_Sanad As Long, ByVal Code_Sabt As Long)
        Me.Code_Sanad = Code_Sanad
        Me.Code_Sabt = Code_Sabt
        InitializeComponent()
        ' Set after InitializeComponent, because that call creates MSH.
        MSH.xCon = E_Data.Con
        If ESH_User.z_User.Sanad_New = False Then
            E_Error.MDL_MsgBox("شما اجازه صدور سند را ندارید", ESH_Error.Noe_Msgbox.information_, , ESH_Error.Noe_Button.OK_)
            CmdNew.Visible = False
            CmdNew.Enabled = False
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ESH_User.Mdl_Lelvel_Local(ComboBox2)
        ' The shared description lists are filled only while empty, so the queries run once and
        ' later saves append to the same lists.
        If Mdls_Sanad.HS_Sharh_Sanad.Count = 0 Then
            Dim DS As New DataSet
            E_Data.Open_Data(Me, DS, "Select Distinct Sharh_S From HS_Sanad")
            For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                Mdls_Sanad.HS_Sharh_Sanad.Add(DS.Tables(0).Rows(i).Item(0))
            Next
        End If
        If Mdls_Sanad.HS_Sharh_Sabt.Count = 0 Then
            Dim DS_Sabt As New DataSet
            ' Only the 100 lines with the highest Code_S are read for the line-description list.
            E_Data.Open_Data(Me, DS_Sabt, "Select Top 100 Sharh,Code_S From HS_SSanad Order By Code_S Desc,Sharh")
            For i As Integer = 0 To DS_Sabt.Tables(0).Rows.Count - 1
                Mdls_Sanad.HS_Sharh_Sabt.Add(DS_Sabt.Tables(0).Rows(i).Item(0))
            Next
        End If
        txtSharh.AutoCompleteCustomSource = Mdls_Sanad.HS_Sharh_Sanad
        MSH.Focus()
        If Code_Sanad > 0 Then
            cmd_Per.Visible = True
            cmd_Next.Visible = True
            ' SMA copies the lines of Code_Sanad into the temp table before L_Data fills the
            ' header fields.
            SMA()
            L_Data()
            If ESH_User.z_User.Sanad_Edit = False Then
                E_Error.MDL_MsgBox("شما اجازه اصلاح سند را ندارید", ESH_Error.Noe_Msgbox.information_, , ESH_Error.Noe_Button.OK_)
                CmdSave.Visible = False
                cmdsSave.Visible = False
            End If
            ' MDL_Ob_ENTM flips each control's Enabled state. It runs once on this path, and once
            ' through CmdNew_Click on the other path unless that method exits early.
            MDL_Ob_ENTM()
        Else
            cmd_Per.Visible = False
            cmd_Next.Visible = False
            SMA()
            ' CmdNew_Click does nothing if CmdNew is hidden or disabled, for example when the
            ' constructor hid it for lack of permission.
            CmdNew_Click(CmdNew, Nothing)
            ComboBox1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter with a non-empty description moves focus to the grid, but only if the grid has rows.
    ''' </summary>
    Private Sub txtSharh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSharh.KeyDown
        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        ElseIf txtSharh.Text = Nothing Then
            Exit Sub
        End If
        If MSH.RowCount > 0 Then
            Me.MSH.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' One handler for the code box, the description box and the date control. It keeps txtCode
    ''' numeric, expands "+" in an empty description, and moves focus code → date → description on
    ''' Enter.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtSharh.KeyPress, Z_Date1.Z_KeyLost
        Select Case sender.Name
            Case txtCode.Name
                MouseKeybord.MDL_Num_Adad(e)
        End Select
        ' "+" typed into an empty description is swallowed and replaced by the last entry of the
        ' cache; S_Data appends the latest saved description to that cache.
        If sender Is txtSharh AndAlso txtSharh.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If Mdls_Sanad.HS_Sharh_Sanad.Count > 0 Then
                txtSharh.Text = Mdls_Sanad.HS_Sharh_Sanad.Item(Mdls_Sanad.HS_Sharh_Sanad.Count - 1)
            End If
        End If
        If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub

        Select Case sender.Name
            Case txtCode.Name
                ' Focus leaves the code box only once it holds a positive number.
                If Val(txtCode.Text) > 0 Then
                    Z_Date1.Focus()
                End If
            Case Z_Date1.Name
                txtSharh.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Clears the form, flips control states, and proposes the next voucher number from Max_Data
    ''' over HS_Sanad.Code_S.
    ''' </summary>
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If CmdNew.Visible = False Then
            Exit Sub
        ElseIf ESH_User.Mdl_User_New = False Then
            Exit Sub
        ElseIf CmdNew.Enabled = False Then
            Exit Sub
        End If
        MDL_Ob_ENTM()
        Empty()
        txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
    End Sub
    ''' <summary>
    ''' Resets the form for a new voucher. It drops the temp table and empties its name so that the
    ''' closing SMA call builds a new one. With Code_Sanad now 0, SMA copies only stored lines whose
    ''' Code_S is 0.
    ''' </summary>
    Private Sub Empty()
        Code_Sabt = Nothing
        Code_Sanad = Nothing
        isSave = Nothing
        txtCode.Clear()
        txtSharh.Clear()
        Z_Date1.Text = MeDate
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        TxtBed.Clear()
        TxtBes.Clear()
        txtMande.Clear()
        ' In VB, "" compares equal to Nothing, so the drop runs only when a table name exists. The
        ' same rule makes SMA treat "" as "no table yet".
        If Name_TMP_Data <> Nothing Then E_Data.Sql_Command(Me, "Drop Table " & Name_TMP_Data)
        Name_TMP_Data = ""
        SMA()
    End Sub
    ''' <summary>
    ''' The delete button of Frm_HS_Sanad. Lines with a foreign Source or a matched ID_Mach are refused.
    ''' Deletion affects only the temp table until the voucher is saved.
    ''' </summary>
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Enabled = False Or sender.Visible = False Then
            Exit Sub
        ElseIf MSH.RowCount = 0 Then
            Exit Sub
        ElseIf Mdls_Sanad.Mdl_Sabt_Edit(MSH.CurrentValue(XX_Source), True) Then
            Exit Sub
        ElseIf Mdls_Sanad.Mdl_IS_Sabt_Mach(ESH_Public.Null_Load(MSH.CurrentValue(XX_ID_Mach)), True) Then
            Exit Sub
        End If
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_SS", MSH.CurrentValue(XX_ID_SS), , " آيا مايل به حذف " & vbCrLf & "'" & MSH.CurrentValue(XX_Sharh) & "'" & vbCrLf & " هستيد؟", True) = False Then Exit Sub
        ' The temp table already exists, so SMA reloads the grid, marks the voucher unsaved and
        ' recomputes the totals.
        SMA()
    End Sub
    ''' <summary>
    ''' Checks run in this order: code, description, date, then balance and non-empty grid.
    ''' S_Data(False) then saves and clears the temp table.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If txtCode.Check_Validate = False Then Exit Sub
        If txtSharh.Check_Validate = False Then Exit Sub
        If Mdls_Sanad.Mdl_Sanad_Date(Z_Date1.Text) = False Then
            Z_Date1.Focus()
            Exit Sub
        ElseIf ComboBox1.SelectedIndex > 1 And TxtBed.z_Price <> TxtBes.z_Price Then
            E_Error.MDL_MsgBox("سند شما تراز نمي باشد", ESH_Error.Noe_Msgbox.Exclamation_, Me.Text, ESH_Error.Noe_Button.OK_)
            Exit Sub
        ElseIf MSH.RowCount = 0 Then
            Exit Sub
        End If
        ' After a full save, the controls are flipped back to read-only and the form will report
        ' Yes on close.
        If S_Data(False) Then
            MDL_Ob_ENTM()
            is_Save_Form = True
            xSave_Print = True
            If sender.name = CmdSave.Name Then CmdNew.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Each control's Enabled state is inverted rather than set, so calls must alternate: two calls
    ''' in a row restore the previous state. Subclasses may override it.
    ''' </summary>
    Public Overridable Sub MDL_Ob_ENTM()
        CmdSave.Enabled = IIf(CmdSave.Enabled, False, True)
        cmdsSave.Enabled = IIf(cmdsSave.Enabled, False, True)
        CmdNew.Enabled = IIf(CmdNew.Enabled, False, True)
        txtCode.Enabled = IIf(txtCode.Enabled, False, True)
        txtSharh.Enabled = IIf(txtSharh.Enabled, False, True)
        Z_Date1.Enabled = IIf(Z_Date1.Enabled, False, True)
        ComboBox1.Enabled = IIf(ComboBox1.Enabled, False, True)
        ComboBox2.Enabled = IIf(ComboBox2.Enabled, False, True)
        MSH.Enabled = IIf(MSH.Enabled, False, True)
    End Sub
    ''' <summary>
    ''' Fills the header fields from HS_Sanad for Code_Sanad. It maps Level_U and BGM onto the two
    ''' combos and hides the save and new buttons when either Mdls_Sanad check returns True. Any
    ''' runtime error goes to Error_Box.
    ''' </summary>
    Public Sub L_Data()
        On Error GoTo L0
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select * from HS_Sanad Where Code_S =" & Code_Sanad) = False Then Exit Sub
        With DS.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            txtCode.Text = .Rows(0).Item("Code_S").ToString
            Z_Date1.Text = .Rows(0).Item("Date_S").ToString
            txtSharh.Text = .Rows(0).Item("Sharh_S").ToString
            User_Info1.Z_Load(.Rows(0).Item("Code_User"))
            ' The combo index is the voucher level minus the user's level. For example, user level
            ' 2 with stored 4 gives index 2, and stored 1 gives -1. S_Data reads -1 as "keep the
            ' stored level".
            If .Rows(0).Item("Level_U") < ESH_User.z_User.Level_User Then
                ComboBox2.SelectedIndex = -1
            Else
                ComboBox2.SelectedIndex = .Rows(0).Item("Level_U") - ESH_User.z_User.Level_User
            End If
            ' BGM is mapped to the type combo in the same order S_Data uses to map it back.
            Select Case .Rows(0).Item("BGM")
                Case Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
                    ComboBox1.SelectedIndex = 0
                Case Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
                    ComboBox1.SelectedIndex = 1
                Case Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
                    ComboBox1.SelectedIndex = 2
            End Select

            If Mdls_Sanad.Mdl_Sanad_Level(Me, .Rows(0).Item("Code_S").ToString) = True Or Mdls_Sanad.Mdl_Sanad_Daem(Me, .Rows(0).Item("Code_S").ToString, .Rows(0).Item("BGM").ToString, True, False) = True Then
                CmdSave.Visible = False
                CmdNew.Visible = False
                cmdsSave.Visible = False
            End If
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    ''' <summary>
    ''' Writes the header and lines; returns True only after commit. isMovaghat (provisional save)
    ''' forces the zn_Hs_Shakhsi type and keeps the temp table filled. Any early exit returns False,
    ''' the default value.
    ''' </summary>
    Public Function S_Data(ByVal isMovaghat As Boolean) As Boolean
        Dim COM_Write_1 As String = ""
        Dim COM_Write_2 As String = ""
        Dim COM_Write_3 As String = ""
        Dim L_BGN As Mdls_Sanad.Zen_Noe_Sanad_BGN
        Select Case ComboBox1.SelectedIndex
            Case 0
                L_BGN = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1
                L_BGN = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2
                L_BGN = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select
        ' A provisional save always stores the zn_Hs_Shakhsi type, whatever the combo shows.
        If isMovaghat Then L_BGN = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi

        ' Uniqueness is checked only for a new voucher or when the number was edited. On a clash,
        ' a fresh number is proposed and nothing is written.
        If Code_Sanad = 0 Or Code_Sanad <> Val(txtCode.Text) Then
            If E_Data.Find_Data(Me, "Select Code_S From HS_Sanad Where Code_S =" & Val(txtCode.Text)) <> Nothing Then
                E_Error.MDL_MsgBox("اين شماره سند موجود مي باشد، لطفا شماره سند ديگر وارد كنيد", ESH_Error.Noe_Msgbox.information_, , ESH_Error.Noe_Button.OK_)
                txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
                MouseKeybord.Focus_(txtCode)
                Exit Function
            End If
        End If
        ' An insert for a new voucher. Otherwise the row is found by the old number, so Code_S may
        ' change to the typed one.
        If Code_Sanad = 0 Then
            COM_Write_1 = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys) "
            COM_Write_1 &= " VALUES( "
            COM_Write_1 &= "  " & Val(txtCode.Text) & " "
            COM_Write_1 &= ",'" & Z_Date1.Text & "' "
            COM_Write_1 &= ",'" & txtSharh.Text.Replace("'", "''") & "' "
            COM_Write_1 &= ", " & ESH_User.z_User.Code_User & " "
            COM_Write_1 &= ", " & 1 & " "
            COM_Write_1 &= ", " & L_BGN & " "
            COM_Write_1 &= ", " & 90 & " "
            ' The stored level is the user's level plus the combo index; for example, level 3 with
            ' index 1 stores 4.
            COM_Write_1 &= ", " & ESH_User.z_User.Level_User + ComboBox2.SelectedIndex & " "
            COM_Write_1 &= ", " & ID_SYS & " "
            COM_Write_1 &= ")"
        Else
            COM_Write_1 = "Update HS_Sanad Set "
            COM_Write_1 &= " Code_S= " & Val(txtCode.Text) & " "
            COM_Write_1 &= ",Date_S= '" & Z_Date1.Text & "' "
            COM_Write_1 &= ",Sharh_S= '" & txtSharh.Text.Replace("'", "''") & "' "
            COM_Write_1 &= ",Code_User= " & ESH_User.z_User.Code_User & " "
            COM_Write_1 &= ",BGN= " & 1 & " "
            COM_Write_1 &= ",BGM= " & L_BGN & " "
            COM_Write_1 &= ",Source= " & 90 & " "
            ' With index -1 the column is assigned to itself, so the stored level stays unchanged.
            COM_Write_1 &= ",Level_U= " & IIf(ComboBox2.SelectedIndex < 0, "Level_U", ESH_User.z_User.Level_User + ComboBox2.SelectedIndex) & " "
            COM_Write_1 &= ",ID_SYS= " & ID_SYS & " "
            COM_Write_1 &= ",Date_Update=Getdate() "
            COM_Write_1 &= " Where Code_S = " & Code_Sanad
        End If


        ' Every later failure jumps to LL to roll back this named transaction.
        If E_Data.Begin_Transaction("SN" & ID_SYS_TMP) = False Then
            Exit Function
        End If
        ' Old lines are removed and the staged lines copied in their order (Sabt_Order). This keeps it
        ' in HS_SSanad.
        COM_Write_2 = "Delete From HS_SSanad Where Code_S = " & Val(txtCode.Text)
        ' Code_S is taken from txtCode, so the lines follow a renumbered voucher. ID_SS, ID_Sys,
        ' ID_SSP and RowNumber stay only in the temp table.
        COM_Write_3 = "INSERT INTO HS_SSanad (Code_S, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Source, ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI,ID_Mach, BGN,Code_ZHS,Date_ZHS,SN_ZHS) " &
                        "Select " & Val(txtCode.Text) & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Source, ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI,ID_Mach,BGN,Code_ZHS,Date_ZHS,SN_ZHS From " & Name_TMP_Data & " Order By " & Sabt_Order
        ' Header, delete and copy are sent as one batch inside the transaction; any failure rolls
        ' all three back.
        If E_Data.Sql_Command(Me, COM_Write_1 & vbCrLf & COM_Write_2 & vbCrLf & COM_Write_3) = False Then
            GoTo LL
        ElseIf isMovaghat = False Then
            If E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data) = False Then
                GoTo LL
            End If
        End If
        E_Data.Commit_Transaction("SN" & ID_SYS_TMP)
        ' The saved description is appended so that "+" in txtSharh and the autocomplete offer it.
        Mdls_Sanad.HS_Sharh_Sanad.Add(txtSharh.Text)
        txtSharh.AutoCompleteCustomSource = Mdls_Sanad.HS_Sharh_Sanad
        ' Cleared so that closing does not warn about unsaved changes.
        isSave = False
        ESH_Public.User_Log(User.ZS_User_Log.Edit_, txtCode.Text, Me.Text & " " & txtSharh.Text)
        Return True
LL:
        E_Data.RollBack_Transaction(Me, "SN" & ID_SYS_TMP)
        Return False
    End Function
    ''' <summary>
    ''' Provisional save. It skips the balance check, and it does not flip the control states.
    ''' </summary>
    Private Sub cmd_M_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsSave.Click
        If cmdsSave.Visible = False Or cmdsSave.Enabled = False Then Exit Sub
        If MSH.RowCount = 0 Then Exit Sub
        If txtCode.Check_Validate = False Then Exit Sub
        If txtSharh.Check_Validate = False Then Exit Sub
        If Mdls_Sanad.Mdl_Sanad_Date(Z_Date1.Text) = False Then Exit Sub

        If S_Data(True) Then
            is_Save_Form = True
            ' From now on S_Data updates this number instead of inserting, and the duplicate check
            ' runs only if the number is edited again.
            Code_Sanad = Val(txtCode.Text)
        End If
    End Sub
    ''' <summary>
    ''' One handler for three report items, all driven by the account and sub-account of the current
    ''' grid row. The local names hide the fields of the same name, so the fields are reached
    ''' through Me.
    ''' </summary>
    Private Sub TMI_RPT_HS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_RPT_HS.Click, TMI_RPT_Mande.Click, TMI_RPT_S.Click
        Dim XX_Code_H As String = MSH.CurrentValue(Me.XX_Code_H).ToString.Trim
        Dim XX_Code_SF As String = Val(ESH_Public.Null_Load(MSH.CurrentValue(Me.XX_Code_SF)))
        If Val(XX_Code_H) <= 0 Then Exit Sub
        Select Case sender.name
            Case TMI_RPT_HS.Name
                ' With sub-account 0 the ledger covers the whole account; otherwise it is filtered
                ' to that sub-account.
                Select Case XX_Code_SF
                    Case 0
                        Mdls_Sanad.MDL_HS_G_Daftar(Me, " AND HS_SSanad.Code_H = '" & Sql_Text(XX_Code_H) & "'", Mdls_Sanad.Zen_Noe_HSG.zn_HSG_Daftar_H, "دفتر حساب " & Mdls_Hesab.MDL_H_Name_Hesab(XX_Code_H), XX_Code_H, XX_Code_SF)
                    Case Else
                        Mdls_Sanad.MDL_HS_G_Daftar(Me, " AND HS_SSanad.Code_H = '" & Sql_Text(XX_Code_H) & "' AND Code_SF =" & XX_Code_SF, Mdls_Sanad.Zen_Noe_HSG.zn_HSG_Daftar_HS, "دفتر حساب و سرفصل " & Mdls_Hesab.MDL_H_Name_Hesab(XX_Code_H, XX_Code_SF), XX_Code_H, XX_Code_SF)
                End Select
            Case TMI_RPT_S.Name
                ' The sub-account ledger needs a positive sub-account.
                If XX_Code_SF <= 0 Then Exit Sub
                Mdls_Sanad.MDL_HS_G_Daftar(Me, "AND Code_SF =" & XX_Code_SF, Mdls_Sanad.Zen_Noe_HSG.zn_HSG_Daftar_SF, "دفتر سرفصل " & Mdls_Hesab.MDL_H_Name_Sarfasl(XX_Code_SF), "", XX_Code_SF)
            Case TMI_RPT_Mande.Name
                ' Sums stored lines of vouchers dated strictly before Z_Date1. Vouchers on the
                ' same date, this one's stored lines included, are left out.
                Dim Mnd As Double = Val(E_Data.Find_Data(Me, "Select Sum(Bed - Bes) From HS_SSanad SS Inner Join HS_Sanad S On S.Code_S = SS.Code_S Where Code_H='" & Sql_Text(XX_Code_H) & "' AND Code_SF = " & XX_Code_SF & " AND  Date_S < '" & Sql_Text(Z_Date1.Text) & "'"))
                ' Sum of Bed - Bes over lines of the same account and sub-account staged before the
                ' current one (lower ID_SS). For example, Mnd 5000 with earlier lines netting 1200
                ' shows 6200 as the second figure.
                Dim MndS As Double = Val(E_Data.Find_Data(Me, "Select Sum(Bed - Bes) From " & Name_TMP_Data & " Where ID_SS < " & Val(ESH_Public.Null_Load(MSH.CurrentValue(XX_ID_SS))) & " AND Code_H='" & Sql_Text(XX_Code_H) & "' AND IsNull(Code_SF,0) = " & XX_Code_SF))
                E_Error.MDL_MsgBox("مانده تا این سند: " & Mnd & vbCrLf & "مانده تا این ثبت: " & (Mnd + MndS), ESH_Error.Noe_Msgbox.information_, "", ESH_Error.Noe_Button.OK_)

        End Select
    End Sub

    ''' <summary>
    ''' Opens the purchase invoice when Code_FA is set, and the treasury view when Code_KS is set.
    ''' Both open if both are set.
    ''' </summary>
    Private Sub TMI_Faktor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Faktor.Click
        If Val(ESH_Public.Null_Load(MSH.CurrentValue(XX_Code_FA))) > 0 Then
            Mdls_Anbar.MDL_A_Edit_Faktor(Me, Val(MSH.CurrentValue(XX_Code_FA)), Mdls_Anbar.Zen_Noe_Faktor.F_Kharid, False, 0, 0)
        End If
        If Val(ESH_Public.Null_Load(MSH.CurrentValue(XX_Code_KS))) > 0 Then
            mdls_Khazaneh.MDL_K_Ghardesh(Me, Val(MSH.CurrentValue(XX_Code_KS)))
        End If
    End Sub
    ''' <summary>
    ''' The menu item shows only for rows linked to an invoice or a treasury operation. Code_KS is
    ''' checked second, so its text wins when both are set.
    ''' </summary>
    Private Sub CMS_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
        TMI_Faktor.Visible = False
        ToolStripSeparator4.Visible = False
        If Val(ESH_Public.Null_Load(MSH.CurrentValue(XX_Code_FA))) > 0 Then
            TMI_Faktor.Visible = True
            ToolStripSeparator4.Visible = True
            TMI_Faktor.Tag = Mdls_Sanad.Zen_Noe_Sanad.zAnbar
            TMI_Faktor.Text = "نمايش فاكتور"
        End If
        If Val(ESH_Public.Null_Load(MSH.CurrentValue(XX_Code_KS))) > 0 Then
            TMI_Faktor.Visible = True
            ToolStripSeparator4.Visible = True
            TMI_Faktor.Tag = Mdls_Sanad.Zen_Noe_Sanad.zKhazaneh
            TMI_Faktor.Text = "نمايش عمليات خزانه"
        End If
    End Sub

    ''' <summary>
    ''' Printing reads the stored tables by the number in txtCode, so staged lines that are not yet
    ''' saved do not appear.
    ''' </summary>
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If E_Error.MDL_MsgBox("این گزینه آخرین تغییرات ذخیره شده را چاپ می کند- مایل به ادامه هستید؟", ESH_Error.Noe_Msgbox.QuestionYes_No, "چاپ سند") = MsgBoxResult.Yes Then
            Mdls_Sanad.MDL_HS_Print_Sanad(Me, " AND S.Code_S = " & Val(txtCode.Text))
            CmdNew.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picks the nearest lower voucher number and closes. For example, with vouchers 10, 12 and 15
    ''' and current 12, this picks 10 and next picks 15. Timer1_Tick opens it unless the close is
    ''' cancelled.
    ''' </summary>
    Private Sub cmd_Per_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Per.Click
        If sender.visible = False Then Exit Sub
        xCode_S_PN = E_Data.Find_Data(Me, "select Top 1 Code_S from HS_Sanad Where Code_S < " & Code_Sanad & " Order By Code_S desc")
        Me.Close()
    End Sub

    Private Sub cmd_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Next.Click
        If sender.visible = False Then Exit Sub
        xCode_S_PN = E_Data.Find_Data(Me, "select Top 1 Code_S from HS_Sanad Where Code_S > " & Code_Sanad & " Order By Code_S Asc")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disabled first so the tick acts only once per close.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If xCode_S_PN > 0 Then
            Mdls_Sanad.Mdl_Edit_Sanad(Me, xCode_S_PN, 0, 0)
        End If
    End Sub
#Region "Mdl of Jbuttons"
    ''' <summary>
    ''' On the first call it creates the temp table and copies the stored lines of Code_Sanad into
    ''' it. On later calls it marks the voucher unsaved. Each call then reloads the grid from the
    ''' temp table in Sabt_Order and recomputes the totals.
    ''' </summary>
    Public Sub SMA()
        Dim COM_Grid As String = ""
        Dim Curent_Row As Long = 0
        Dim DT As DataTable

        If Name_TMP_Data = Nothing Then
            ' The "#" prefix makes it a SQL Server local temporary table, visible only to the
            ' session that created it.
            Name_TMP_Data = "#" & Mdls_Sarresid.Mdl_TMP_Name(Me.Name, True)
            ' ID_SS is an identity starting at 1, so a line's ID_SS follows the order it was
            ' staged in. BGN defaults to 1 through a constraint named after the table.
            Dim COM_wirte As String = "CREATE TABLE  " & Name_TMP_Data & " (ID_SS bigint IDENTITY(1,1) Not NULL, Code_S int NULL, Code_H varchar(20) Not NULL,	Code_SF int NULL,	Sharh varchar(250) COLLATE Arabic_CI_AS NULL 
            , Bed bigint Not NULL ,	Bes bigint Not NULL ,	Code_Pr smallint NULL,	Code_Hz smallint NULL, Source tinyint Not NULL
            , Code_FA Int NULL, Code_KS Int Null,Code_KH int Null ,ID_A_RI int null, ID_SH int Null , ID_Mach int Null 
            , BGN tinyint  NULL CONSTRAINT [DF_" & Name_TMP_Data & "]  Default ((1)),	ID_Sys smallint Not NULL, ID_SSP int NULL
            , RowNumber smallint NULL
            , Code_ZHS int,Date_ZHS varchar(10),SN_ZHS varchar(15) COLLATE Arabic_CI_AS ) "
            If E_Data.Open_Data(Me, DB_Data, COM_wirte, DB_Adp) = False Then Exit Sub
            ' The original ID_SS is kept in ID_SSp, and RowNumber numbers the lines by it. For
            ' example, stored IDs 501, 503 and 510 get RowNumber 1, 2, 3 and new ID_SS 1, 2, 3.
            If E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_S, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Source, ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI,ID_Mach, BGN, ID_Sys,ID_SSp,RowNumber,Code_ZHS,Date_ZHS,SN_ZHS) " &
                                  "Select Code_S, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Source, ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI,ID_Mach,BGN, " & ID_SYS & ",ID_SS," & "ROW_NUMBER() OVER(ORDER BY ID_SS) As 'ROWNUMBER'" & ",Code_ZHS,Date_ZHS,SN_ZHS From HS_SSanad Where Code_S =" & Val(Code_Sanad) & " Order By ID_SS") = False Then
                Exit Sub
            End If
        Else
            ' A refresh after the table exists is taken as a staged change.
            isSave = True
        End If
        If MSH.RowCount > 0 Then Curent_Row = MSH.CurrentRowIndex
        ' The seven visible columns get their captions as aliases; the technical columns follow
        ' and are hidden below.
        COM_Grid = "Select Code_H as [" & XX_Code_H & "],Code_SF as [" & XX_Code_SF & "],Code_Pr as [" & XX_Code_Pr & "],Code_HZ as [" & XX_Code_Hz & "],Sharh as [" & XX_Sharh & "],Bed as [" & XX_Bed & "],Bes as [" & XX_Bes & "]"
        COM_Grid &= " ,Source,ID_SS,Code_FA,Code_KS,Code_KH,ID_A_RI,ID_SH,ID_Mach,ID_SSp"
        COM_Grid &= " from " & Name_TMP_Data & " Order By " & Sabt_Order
        DT = New DataTable
        If E_Data.Open_Data(Me, DT, COM_Grid) Then
            MSH.Initialize_DB(DT, True, "5", "6")
            ' Widths are given in the order of the seven visible columns.
            MSH.Resize_Grid("50,30,20,20,200,50,50")
            With MSH
                .Columns(XX_Source).Visible = False
                .Columns(XX_ID_SS).Visible = False
                .Columns(XX_Code_FA).Visible = False
                .Columns(XX_Code_KS).Visible = False
                .Columns(XX_Code_KH).Visible = False
                .Columns(XX_ID_A_RI).Visible = False
                .Columns(XX_ID_SH).Visible = False
                .Columns(XX_ID_Mach).Visible = False
                .Columns(XX_ID_SSp).Visible = False
            End With

            MSH_Edit_X()
            TxtBed.Clear()
            TxtBes.Clear()
            txtMande.Clear()
            ' Descriptions of every row except the last one counted in RowCount are appended to
            ' the shared list on every refresh.
            If MSH.RowCount > 1 Then
                For i As Integer = 0 To MSH.RowCount - 2
                    Mdls_Sanad.HS_Sharh_Sabt.Add(Me.MSH.Rows(i).Cells(Me.XX_Sharh).Value)
                Next
            End If
            BED_BES()
        End If
    End Sub
    ''' <summary>
    ''' One query returns total debit, total credit and their difference. Find_Dual_Data returns the
    ''' first value and fills the other two through its arguments.
    ''' </summary>
    Private Sub BED_BES()
        Dim UC_Out_3 As Object = Nothing
        Dim UC_Out As Object = Nothing
        Dim UC_Out_Mand As Object = Nothing
        UC_Out = E_Data.Find_Dual_Data(Me, "Select Sum(Bed),Sum(Bes),Sum(Bed)-Sum(Bes) From " & Name_TMP_Data, UC_Out_3, UC_Out_Mand)
        TxtBed.z_Price = UC_Out
        TxtBes.z_Price = UC_Out_3
        ' The balance is shown unsigned, and its colour tells the side. For example, debit 1500
        ' and credit 1000 show 500 in the debit colour; a zero or negative difference uses the
        ' credit colour.
        txtMande.z_Price = Math.Abs(UC_Out_Mand)
        If UC_Out_Mand > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If

    End Sub

    ''' <summary>
    ''' Makes the grid editable with add, edit and delete, then moves to the first row. Subclasses
    ''' may override it.
    ''' </summary>
    Protected Overridable Sub MSH_Edit_X()
        MSH.ReadOnlyAll = False
        MSH.Grid.RootTable.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        MSH.Grid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        MSH.Grid.RootTable.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        MSH.Grid.NewRowPosition = CType(2, Janus.Windows.GridEX.NewRowPosition)
        MSH.Grid.NewRowEnterKeyBehavior = CType(3, Janus.Windows.GridEX.NewRowEnterKeyBehavior)
        MSH.Grid.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        MSH.Grid.RecordNavigator = True

        MSH.Grid.FocusCellFormatStyle.BackColor = Color.LightGray
        MSH.Grid.SelectedFormatStyle.BackColor = Color.White
        MSH.Grid.SelectedFormatStyle.ForeColor = Color.Black

        MSH.Grid.ColumnSetNavigation = CType(1, Janus.Windows.GridEX.ColumnSetNavigation)

        MSH.Focus()
        MSH.Grid.MoveFirst()
        MSH.Select()

    End Sub

    Private Sub MSH_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles MSH.CellValueChanged
        Dim Col_Name As String = e.Column.Key
        Select Case Col_Name
            Case Me.XX_Code_H, Me.XX_Bed, Me.XX_Bes, Me.XX_Code_SF
                ' The text being typed into account, sub-account, debit and credit cells is passed
                ' through Export_Num as it changes.
                MSH.Grid.EditTextBox.Text = ESH_Public.Export_Num(ESH_Public.Null_Load(MSH.Grid.EditTextBox.Text))
        End Select
    End Sub
    ''' <summary>
    ''' Check_Data cancels the update itself when it fails. Otherwise SS_Data writes the row to the
    ''' temp table, and a failed write cancels the grid update.
    ''' </summary>
    Private Sub MSH_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MSH.UpdatingRecord
        If Check_Data(e) = False Then Exit Sub
        If SS_Data(False) = False Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The same flow as an update, but SS_Data inserts a new staged line.
    ''' </summary>
    Private Sub MSH_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MSH.AddingRecord
        If Check_Data(e) = False Then Exit Sub
        If SS_Data(True) = False Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Checks, in order: a known account, a non-empty description, unequal debit and credit, and
    ''' then the sub-account rule. The first failure cancels and shows its message.
    ''' </summary>
    Private Function Check_Data(ByRef e As System.ComponentModel.CancelEventArgs) As Boolean
        If Mdls_Hesab.MDL_H_Name_Hesab(QQ_Code_H) = Nothing Then
            e.Cancel = True
            E_Error.MDL_MsgBox("لطفا کد حساب معتبر وارد کنید", ESH_Error.Noe_Msgbox.information_, "", ESH_Error.Noe_Button.OK_)
            Return False
        ElseIf QQ_Sharh() = Nothing Then
            e.Cancel = True
            E_Error.MDL_MsgBox("لطفا شرح معتبر وارد کنید", ESH_Error.Noe_Msgbox.information_, "", ESH_Error.Noe_Button.OK_)
            Return False
        ElseIf QQ_Bed() = QQ_Bes() Then
            e.Cancel = True
            E_Error.MDL_MsgBox("لطفا مبلغ معتبر وارد کنید", ESH_Error.Noe_Msgbox.information_, "", ESH_Error.Noe_Button.OK_)
            Return False
        End If
        Dim Is_H_Sharh As Long = Val(E_Data.Find_Data(Me, "Select isnull(Count(*),0) From H_Sarfasl_H Where Code_H ='" & Sql_Text(QQ_Code_H()) & "'"))
        ' VB's And binds tighter than Or, so this reads (account has sub-accounts And none chosen)
        ' Or empty account. For example, an account with three rows in H_Sarfasl_H and sub-account
        ' 0 is refused.
        If Is_H_Sharh > 0 And QQ_Code_SF() = 0 Or QQ_Code_H() = Nothing Then
            e.Cancel = True
            E_Error.MDL_MsgBox("سرفصل انتخابي شما نامعتبر است", ESH_Error.Noe_Msgbox.information_, "", ESH_Error.Noe_Button.OK_)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The QQ_ helpers read the current grid row; Null_Load is applied to the cell value before it
    ''' is returned or passed to Val.
    ''' </summary>
    Private Function QQ_Code_H() As String
        Return ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Code_H).Value)
    End Function
    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; Nothing becomes "".
    ''' </summary>
    Private Function Sql_Text(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function
    Private Function QQ_Sharh() As String
        Return ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Sharh).Value)
    End Function
    Private Function QQ_Code_SF() As Long
        Return Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Code_SF).Value))
    End Function
    Private Function QQ_Code_PR() As Long
        Return Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Code_Pr).Value))
    End Function
    Private Function QQ_Code_Hz() As Long
        Return Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Code_Hz).Value))
    End Function
    Private Function QQ_Bed() As Double
        Return Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Bed).Value))
    End Function
    Private Function QQ_Bes() As Double
        Return Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Bes).Value))
    End Function
    ''' <summary>
    ''' An empty or zero Source counts as 90, so newly added rows pass MSH_EditingCell.
    ''' </summary>
    Private Function QQ_Source() As Integer
        Dim q As Integer = Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_Source).Value))
        If q = 0 Then
            q = 90
        End If
        Return q
    End Function

    ''' <summary>
    ''' Asks for confirmation, refuses the same lines that CmdSDelete_Click refuses, and then
    ''' removes the line from the temp table by ID_SS. Any failure cancels the grid delete.
    ''' </summary>
    Private Sub MSH_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MSH.DeletingRecords
        If E_Error.MDL_MsgBox("ثبت حذف شود؟", ESH_Error.Noe_Msgbox.QuestionYes_No, "", ESH_Error.Noe_Button.OK_) <> MsgBoxResult.Yes Then
            e.Cancel = True
            Exit Sub
        End If
        If Mdls_Sanad.Mdl_Sabt_Edit(QQ_Source(), True) OrElse Mdls_Sanad.Mdl_IS_Sabt_Mach(Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_ID_Mach).Value)), True) Then
            e.Cancel = True
            Exit Sub
        End If
        If E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data & " Where ID_SS = " & Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_ID_SS).Value))) = False Then
            e.Cancel = True
            Exit Sub
        End If
        BED_BES()
        isSave = True

    End Sub

    Private Function SS_Data(ByVal IS_New As Boolean) As Boolean
        Dim Sqlp_Com As String = Nothing
        If IS_New Then
            Sqlp_Com = "INSERT INTO " & Name_TMP_Data & " (Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,ID_Sys) VALUES(@Code_H,@Code_SF,@Sharh,@Bed,@Bes,@Code_Pr,@Code_Hz,@Source,@ID_Sys) "
        Else
            Sqlp_Com = "Update " & Name_TMP_Data & "  Set Code_H=@Code_H,Code_SF=@Code_SF,Sharh=@Sharh,Bed=@Bed,Bes=@Bes,Code_Pr=@Code_Pr,Code_Hz=@Code_Hz,Source=@Source,ID_Sys=@ID_Sys Where ID_SS =@STID "
        End If
        Dim Parametr As New ESH.Data.Databank.ESH_ParametrCollection
        Parametr.Add("@STID", SqlDbType.Int, Val(ESH_Public.Null_Load(MSH.Grid.CurrentRow.Cells(XX_ID_SS).Value)), True)
        Parametr.Add("@Code_H", SqlDbType.VarChar, QQ_Code_H)
        Parametr.Add("@Code_SF", SqlDbType.Int, QQ_Code_SF(), True)
        Parametr.Add("@Code_Pr", SqlDbType.SmallInt, QQ_Code_PR(), True)
        Parametr.Add("@Code_Hz", SqlDbType.SmallInt, QQ_Code_Hz(), True)
        Parametr.Add("@Sharh", SqlDbType.VarChar, QQ_Sharh)
        Parametr.Add("@Bed", SqlDbType.BigInt, QQ_Bed)
        Parametr.Add("@Bes", SqlDbType.BigInt, QQ_Bes)
        Parametr.Add("@Source", SqlDbType.TinyInt, Mdls_Sanad.Zen_Noe_Sanad.zMaly)
        Parametr.Add("@ID_Sys", SqlDbType.SmallInt, ID_SYS)
        LBL_Clear()

        If E_Data.ExecuteNonquery(Me, Sqlp_Com, CommandType.Text, Parametr.Params) Then
            ' The new identity is read back as Max(ID_SS) of the session's own temp table and
            ' stored in the hidden cell, so that later edits and deletes target this row.
            If IS_New Then MSH.Grid.CurrentRow.Cells(XX_ID_SS).Value = Val(E_Data.Find_Data(Me, "Select Max(ID_SS) From " & Name_TMP_Data))
            isSave = True
            BED_BES()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks a cell before it is committed. The column is matched by caption, which equals the XX_
    ''' name. An unknown account, project or cost code blanks the value, and a sub-account not
    ''' paired with the row's account becomes 0.
    ''' </summary>
    Private Sub MSH_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles MSH.UpdatingCell
        Dim Col_Name As String = e.Column.Caption
        Select Case Col_Name
            Case Me.XX_Code_H
                lbl_HS.Text = Mdls_Hesab.MDL_H_Name_Hesab(e.Value)
                If lbl_HS.Text = Nothing Then e.Value = Nothing
            Case Me.XX_Code_SF
                If E_Data.Find_Data(Me, "Select * From H_Sarfasl_H Where Code_SF =" & Val(ESH_Public.Null_Load(e.Value)) & " And Code_H ='" & Sql_Text(QQ_Code_H()) & "'") = Nothing Then
                    Lbl_SF.Text = Nothing
                    e.Value = 0
                Else
                    Lbl_SF.Text = Mdls_Hesab.MDL_H_Name_Sarfasl(Val(ESH_Public.Null_Load(e.Value)))
                    If Lbl_SF.Text = Nothing Then e.Value = Nothing
                End If
            Case Me.XX_Code_Pr
                lbl_Pr.Text = Mdls_Hesab.MDL_H_Name_Project(Val(ESH_Public.Null_Load(e.Value)))
                If lbl_Pr.Text = Nothing Then e.Value = Nothing
            Case Me.XX_Code_Hz
                lbl_Hz.Text = Mdls_Hesab.MDL_H_Name_Hazine(Val(ESH_Public.Null_Load(e.Value)))
                If lbl_Hz.Text = Nothing Then e.Value = Nothing
            Case Me.XX_Bed
                ' Debit and credit exclude each other: a positive amount zeroes the other side.
                If Val(ESH_Public.Null_Load(e.Value)) > 0 Then MSH.Grid.CurrentRow.Cells(XX_Bes).Value = 0
            Case Me.XX_Bes
                If Val(ESH_Public.Null_Load(e.Value)) > 0 Then MSH.Grid.CurrentRow.Cells(XX_Bed).Value = 0
                ' This compares against the debit after it may have been zeroed. For example,
                ' debit 0 and credit typed 0 is cancelled, but debit 700 and credit typed 700
                ' clears the debit first, so the edit stands.
                If QQ_Bed() = Val(ESH_Public.Null_Load(e.Value)) Then e.Cancel = True
        End Select
        LBL_B()
    End Sub
    ''' <summary>
    ''' Refreshes the name labels from the current row; it skips an empty grid or a row without
    ''' cells.
    ''' </summary>
    Private Sub MSH_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.SelectionChanged
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.Grid.CurrentRow.Cells.Count = 0 Then Exit Sub
        lbl_HS.Text = Mdls_Hesab.MDL_H_Name_Hesab(QQ_Code_H)
        Lbl_SF.Text = Mdls_Hesab.MDL_H_Name_Sarfasl(QQ_Code_SF)
        lbl_Pr.Text = Mdls_Hesab.MDL_H_Name_Project(QQ_Code_PR)
        lbl_Hz.Text = Mdls_Hesab.MDL_H_Name_Hazine(QQ_Code_Hz)
        lbl_Sourse.Text = Mdls_Hesab.MDL_H_Name_Source(QQ_Source)
        LBL_B()
    End Sub
    ''' <summary>
    ''' Places the labels right to left from the grid's right edge with 2-pixel gaps. Each position
    ''' depends on the previous label, so the order matters.
    ''' </summary>
    Private Sub LBL_B()
        lbl_HS.Left = MSH.Right - lbl_HS.Width
        Lbl_SF.Left = lbl_HS.Left - Lbl_SF.Width - 2
        lbl_Pr.Left = Lbl_SF.Left - lbl_Pr.Width - 2
        lbl_Hz.Left = lbl_Pr.Left - lbl_Hz.Width - 2
    End Sub
    Private Sub LBL_Clear()
        lbl_HS.Text = Nothing
        Lbl_SF.Text = Nothing
        lbl_Pr.Text = Nothing
        lbl_Hz.Text = Nothing
    End Sub

    ''' <summary>
    ''' Only lines whose Source is 90 (or empty) can be edited in the grid.
    ''' </summary>
    Private Sub MSH_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles MSH.EditingCell
        If QQ_Source() <> 90 Then
            e.Cancel = True
        End If
    End Sub

#End Region

End Class
