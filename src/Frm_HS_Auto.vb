' A modal dialog that shows the lines of a caller-named voucher table in DGW and saves them into
' an HS_Sanad voucher through MDL_HS_SAVE_SANAD_AUTO. The constructor stores its arguments, loads
' Z_SH_Shobe and calls ShowDialog itself, so constructing the form blocks until the dialog closes.
' The caller gets txtCode's value through Code_S_Result only when the result is Yes. On load, SMA
' prepares the table, fills the grid and totals, and selects either an existing voucher
' (RadioButton1) or a new number (RadioButton2). FormClosing cancels any close while isClose is
' False, and only the save paths set it.
Imports System.Windows.Forms

Public Class Frm_HS_Auto
    Private Code_Sanad As Long
    Private TableName, TableDate, TableSharh, TableFilde As String
    Private Code_Auto As Long
    ''' <summary>
    ''' Declared without a type, so it holds the Integer passed to New as an Object. It is
    ''' concatenated into SQL as the Source filter and passed on when saving.
    ''' </summary>
    Private cNoe_Sanad
    Private isClose As Boolean
    Private Code_S_G As Long
    Private HS_Code_Shobe As Long
    Private IS_Not_Form As Boolean
    Private Sanad_Date As String
    ''' <summary>
    ''' Extra WHERE fragment that stays Nothing unless a positive HS_Code_Shobe is given.
    ''' Concatenating Nothing with &amp; adds no text, so the queries are then unfiltered by branch.
    ''' </summary>
    Private xSQL_Shobe As String = Nothing
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Mdl_FrmClosing is still called even when the close is cancelled.
        If isClose = False Then e.Cancel = True
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Public Sub New(ByVal cNoe_Sanad As Integer, ByVal Code_Sanad As Long, ByVal TableName As String, Name_Filde As String, ByVal Code_Auto As Long, ByVal Date_Sanad As String, ByVal Sharh_Sanad As String, ByVal IS_Not_Form As Boolean, ByRef Code_S_Result As Long, Optional ByVal NOT_SAVE As Boolean = False, Optional ByVal HS_Code_Shobe As Long = 0)
        Me.IS_Not_Form = IS_Not_Form
        Me.Code_Sanad = Code_Sanad
        Me.TableName = TableName
        TableDate = Date_Sanad
        TableSharh = Sharh_Sanad
        TableFilde = Name_Filde
        Me.Code_Auto = Code_Auto
        Me.cNoe_Sanad = cNoe_Sanad
        Me.HS_Code_Shobe = HS_Code_Shobe
        If HS_Code_Shobe > 0 Then xSQL_Shobe = " AND Code_Shobe = " & HS_Code_Shobe
        Me.InitializeComponent()
        Shobe_Load(Z_SH_Shobe)
        ' A fixed branch is pushed into the selector and the control is disabled, so the user
        ' cannot pick a different one.
        If HS_Code_Shobe > 0 Then
            Z_SH_Shobe.z_ID = HS_Code_Shobe
            Z_SH_Shobe.Enabled = False
        End If

        ' ShowDialog runs Frm_Load and SMA before it returns. Code_S_Result is left untouched
        ' unless DialogResult was set to Yes by CmdSave_Click or S_Data.
        If Me.ShowDialog() = DialogResult.Yes Then Code_S_Result = Val(txtCode.Text)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ESH_User.Mdl_Lelvel_Local(CMB_User, False)
        CMB_User.SelectedIndex = 0
        Me.SMA()
        ' With IS_Not_Form the save runs during Load without user input; a successful save sets
        ' DialogResult Yes, which closes the dialog at once.
        If IS_Not_Form = True Then
            Me.CmdSave_Click(Me.CmdSave, Nothing)
        End If

    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' This guard means the Load-time automatic save also respects a hidden or disabled button.
        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then Exit Sub
        If Mdl_Sanad_Date(Z_Date1.Text) = False Then Exit Sub
        If Z_SH_Shobe.Check_Validate() = False Then Exit Sub
        ' When txtCode names an existing voucher, its Code_Shobe must equal HS_Code_Shobe (0 when
        ' none was passed); otherwise a message is shown and nothing is saved.
        If Val(E_Data.Find_Data(Me, "Select Code_S From HS_Sanad Where Code_S = " & txtCode.Z_Val)) > 0 Then
            If Val(E_Data.Find_Data(Me, "Select Code_Shobe From HS_Sanad Where Code_S = " & txtCode.Z_Val)) <> HS_Code_Shobe Then
                E_Error.MDL_MsgBox("مغایرت در کد شعبه سند", CType(1, ESH.Error.ESH_Error.Noe_Msgbox), "", CType(0, ESH.Error.ESH_Error.Noe_Button))
                Exit Sub
            End If
        End If
        ' With fewer than two grid rows the dialog returns Yes without calling S_Data, so the
        ' caller receives txtCode's value although nothing was written here.
        If Me.DGW.Rows.Count < 2 Then
            isClose = True
            Me.DialogResult = DialogResult.Yes
            Exit Sub
        End If
        Me.S_Data()

    End Sub

    ''' <summary>
    ''' Only the checked option's selector is enabled, and the chosen voucher is reloaded through
    ''' L_Data. For a new voucher, the number comes from Max_Data on HS_Sanad.Code_S and both combo
    ''' boxes are reset.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged, RadioButton1.CheckedChanged
        Z_SH1.Enabled = RadioButton1.Checked
        Z_SH2.Enabled = RadioButton3.Checked
        GroupBox2.Enabled = RadioButton2.Checked
        Select Case True
            Case RadioButton2.Checked
                txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
                cmbNoe.SelectedIndex = 0
                CMB_User.SelectedIndex = 0
                L_Data(Val(txtCode.Text))
            Case RadioButton3.Checked
                L_Data(Val(Z_SH2.z_ID))
            Case Else
                L_Data(Val(Z_SH1.z_ID))
        End Select
    End Sub
    Public Sub SMA()
        On Error GoTo L0
        ' ISBED makes the grid list debit lines (1) before credit lines (2). A line with both Bed
        ' and Bes positive ends with ISBED 2, because the second update runs last.
        E_Data.Sql_Command(Me, "Update " & TableName & " Set ISBED = 1 Where Bed > 0 ;Update " & TableName & " Set ISBED = 2 Where Bes > 0 ", True, "", Nothing)
        E_Data.Sql_Command(Me, "Update " & TableName & " Set Code_SF = Null Where Code_SF = 0 ", True, "", Nothing)
        ' If E_Data.SMA reports failure, everything after it is skipped, including the voucher
        ' selection. The header indexes 0 to 8 match the nine selected columns in order.
        If E_Data.SMA(Me, DGW, "Select ROW_NUMBER() OVER(ORDER BY ISBED,Code_H) as 'ROWNUMBER' , Code_H ,Code_SF,dbo.H_Name_Hesab(Code_H,' / ') as Name_H , Sharh ,Bed , Bes,Code_PR,Code_Hz From " & TableName & " Order by ISBED,Code_H", 5, 6) = False Then Exit Sub
        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد حساب"
            .Columns(2).HeaderText = "سرفصل"
            .Columns(3).HeaderText = "عنوان حساب"
            .Columns(4).HeaderText = "شرح"
            .Columns(5).HeaderText = "بدهكار"
            .Columns(6).HeaderText = "بستانكار"
            .Columns(7).HeaderText = "پروژه"
            .Columns(8).HeaderText = "هزينه"
            .Columns(0).Width = 30
            .Columns(1).Width = 70
            .Columns(2).Width = 40
            .Columns(3).Width = 250
            .Columns(4).Width = 250
            .Columns(5).Width = 90
            .Columns(6).Width = 90
            .Columns(7).Width = 30
            .Columns(8).Width = 30
        End With
        With DGW.DefaultCellStyle
            .Font = New Font(.Font.Name, 10, .Font.Style, .Font.Unit)
        End With
        Z_SH1.z_ID = Code_Sanad
        Z_Date1.Text = TableDate
        txtSharh.Text = TableSharh
        Code_S_G = Val(Code_Sanad)
        ' The debit sum comes back as the result and the credit sum through the TxtBes.z_Price
        ' argument. The balance is debit minus credit, e.g. 500 and 300 give 200.
        TxtBed.z_Price = E_Data.Find_Dual_Data(Me, "Select Sum(Bed),Sum(Bes) From " & TableName, TxtBes.z_Price, Nothing, Nothing, Nothing, Nothing, Nothing)
        txtMande.z_Price = TxtBed.z_Price - TxtBes.z_Price
        ' With no voucher given, the HS_Setting value chooses the lookup. Setting 0 takes the
        ' highest Code_S on the same date, and setting 1 also requires Source to equal cNoe_Sanad.
        ' Any other value leaves Code_Sanad as it was.
        If Z_SH1.z_ID = 0 Then
            Select Case E_Data.Find_Data(Me, "Select Noe_Sanad_Auto From HS_Setting")
                Case 0
                    Me.Code_Sanad = E_Data.Find_Data(Me, "Select Code_S from HS_Sanad Where Date_S = '" & Me.TableDate & "' " & xSQL_Shobe & " Order BY Code_S Desc")
                Case 1
                    Me.Code_Sanad = E_Data.Find_Data(Me, "Select Code_S from HS_Sanad Where Date_S = '" & Me.TableDate & "' AND Source = " & cNoe_Sanad & xSQL_Shobe & " Order BY Code_S Desc")
            End Select
            If Me.Code_Sanad > 0 Then Z_SH1.z_ID = Me.Code_Sanad
        End If
        ' Setting Checked here also raises the CheckedChanged handler, which reloads data for the
        ' selected option.
        If Me.Code_Sanad <> 0 Then
            L_Data(Val(Z_SH1.z_ID))
            RadioButton1.Checked = True
        Else
            txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
            cmbNoe.SelectedIndex = 0
            CMB_User.SelectedIndex = 0
            RadioButton2.Checked = True
        End If
        ' Z_SH2 is preset to the latest voucher of MeDate found by Sanad_User. Its query is
        ' restricted to that date and the branch filter.
        Sanad_Date = MeDate
        Z_SH2.z_ID = Sanad_User()
        Z_SH2.Z_SQL = " And  Date_S = '" & Sanad_Date & "' " & xSQL_Shobe
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "SMA_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' The result variable starts at 0, so the first query always runs. The search then falls back
    ''' from this user's latest voucher on Sanad_Date, to this user level's latest, to anyone's
    ''' latest, each with the branch filter.
    ''' </summary>
    Private Function Sanad_User() As Long

        If Sanad_User = 0 Then Sanad_User = E_Data.Find_Data(Me, "Select Code_S from HS_Sanad Where Date_S = '" & Sanad_Date & "' AND Code_User=" & ESH_User.z_User.Code_User & xSQL_Shobe & " Order BY Code_S Desc")
        If Sanad_User = 0 Then Sanad_User = E_Data.Find_Data(Me, "Select Code_S from HS_Sanad Where Date_S = '" & Sanad_Date & "' AND Level_U=" & ESH_User.z_User.Level_User & xSQL_Shobe & " Order BY Code_S Desc")
        If Sanad_User = 0 Then Sanad_User = E_Data.Find_Data(Me, "Select Code_S from HS_Sanad Where Date_S = '" & Sanad_Date & "'" & xSQL_Shobe & " Order BY Code_S Desc")
    End Function
    Public Sub S_Data()
        Dim Noe_Sanad As Zen_Noe_Sanad_BGN
        ' Indexes 0, 1 and 2 map to the three Zen_Noe_Sanad_BGN values; any other index leaves
        ' Noe_Sanad at the enum's zero value.
        Select Case cmbNoe.SelectedIndex
            Case 0 : Noe_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1 : Noe_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2 : Noe_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select
        ' The level passed is the user's level plus CMB_User's index, e.g. level 3 with index 1
        ' gives 4. Only a successful save sets isClose and DialogResult Yes, which closes the
        ' dialog.
        If MDL_HS_SAVE_SANAD_AUTO(Me, Noe_Sanad, txtCode.Z_Val, Code_S_G, Z_Date1.Text, txtSharh.Text, ESH_User.z_User.Level_User + CMB_User.SelectedIndex, Code_Auto, cNoe_Sanad, TableFilde, TableName, Z_SH_Shobe.z_ID) Then
            isClose = True
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    ''' <summary>
    ''' Keys typed into txtCode first go through MDL_Num_Adad. Enter then moves focus in the order
    ''' txtCode, Z_Date1, cmbNoe, CMB_User, txtSharh, CmdSave.
    ''' </summary>
    Private Sub txt_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNoe.KeyPress, CMB_User.KeyPress, txtSharh.KeyPress, txtCode.KeyPress, Z_Date1.Z_KeyLost, Z_SH1.Z_KeyLost, RadioButton1.KeyPress, RadioButton2.KeyPress
        Select Case sender.Name
            Case txtCode.Name : MDL_Num_Adad(e, "")
        End Select
        If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub
        Select Case sender.name
            Case Z_SH1.Name
                ' Enter in Z_SH1 loads the voucher and jumps to the save button only when an ID is
                ' selected.
                If Val(Z_SH1.z_ID) > 0 Then
                    L_Data(Val(Z_SH1.z_ID))
                    CmdSave.Focus()
                End If
            Case RadioButton1.Name
                Z_SH1.Focus()
            Case RadioButton2.Name
                If txtCode.Enabled = True Then
                    txtCode.Focus()
                Else
                    cmdSave.Focus()
                End If
            Case txtCode.Name : Z_Date1.Focus()
            Case Z_Date1.Name : cmbNoe.Focus()
            Case cmbNoe.Name : CMB_User.Focus()
            Case CMB_User.Name : txtSharh.Focus()
            Case txtSharh.Name : CmdSave.Focus()
        End Select

    End Sub
End Class
