' Prepares and posts a period-closing voucher and, optionally, a matching opening voucher in
' another financial period's database. SMA builds a temporary SQL view of unbalanced totals per
' account and sub-heading, and optionally per project and cost centre, then shows it in the grid.
' When another period is picked, the grid also shows that period's names for each account and
' sub-heading and marks mismatches in red; saving stays hidden until no mismatches remain. S_Data
' reads the same view inside one "HMS" transaction to write both vouchers. The current view's name
' is kept in Name_View so each rebuild, save and form close drops the previous view.
Option Strict Off
Option Explicit On

Imports ESH.Data
Imports System.Data.SqlClient
Imports ESH.Error
Imports ESH.Public
Imports ESH.Tools
Imports System.Windows.Forms
Imports System.Drawing

Public Class Frm_HS_Dore
#Region "Variable"
    Public TableCode As Long
    Public TableName As String
    Private Code_Fild As String
    Private Noe_form As Z_SH.Ze_Noe_Main
    ''' <summary>
    ''' Name of the temporary view built by SMA; S_Data reads it, and it is dropped on each rebuild
    ''' and on close.
    ''' </summary>
    Private Name_View As String
    ''' <summary>
    ''' Stays True until Frm_Load finishes, so checkbox events raised while the form loads do not
    ''' run SMA early.
    ''' </summary>
    Private IS_First As Boolean = True
    ''' <summary>
    ''' Count of name mismatches found by the last SMA run; a single row can add up to 2.
    ''' </summary>
    Dim Dif_Count As Long
#End Region

    ''' <summary>
    ''' Drops the temporary view so it does not remain in the database after the form closes.
    ''' </summary>
    Private Sub FrmClosing(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        E_Data.Sql_Command(Me, " Del_Filde " & Name_View)
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        ' Loads the branch selector before Frm_Load runs, so it is ready when CmdSave_Click calls
        ' Check_Validate.
        MDLs_Shobe.Shobe_Load(Me.Z_SH_Shobe)
    End Sub


    ''' <summary>
    ''' Selecting the first period raises CMB_Dore_SelectedIndexChanged, which sets Name_Dore_2 and
    ''' builds the grid.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 1 maps to zn_Hs_Movaghat in S_Data, so both vouchers default to that kind.
        CMB_BGM1.SelectedIndex = 1
        CMB_BGM2.SelectedIndex = 1

        ' Lists the company's other periods as "period - company", newest start date first; the
        ' selection handler finds a period again by this exact text.
        ESH_SData.FillComboBox(Me, CMB_Dore, String.Format("SELECT D.Name_Dore + ' - ' + C.Name_Comp " & _
                "FROM dbo.E_Company AS C " & _
                "INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp " & _
                "Where D.Code_Dore <> {0} AND D.Code_Comp = {1} " & _
                "Order By Date_S Desc", Mdls_Sarresid.Dore_Code, Company_Code))

        ' With no other period, SelectedIndexChanged never fires, so SMA is called here instead
        ' and saving is disabled.
        If CMB_Dore.Items.Count = 0 Then
            CmdSave.Enabled = False
            SMA()
            ESH_Public.Mdl_Wait_Remove(Me)
        Else
            CMB_Dore.SelectedIndex = 0
        End If

        ' Next free voucher number in the current period's HS_Sanad.
        txtCode1.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)

        ' The closing voucher is dated at the current period's end date and the opening voucher at
        ' the current date.
        Z_Date1.Text = Mdls_Sarresid.Dore_E_Date
        Z_Date2.Text = MeDate

        txtSharh1.Text = "سند اختتاميه"
        txtSharh2.Text = "سند افتتاحيه"
        ' From here on, checkbox changes rebuild the grid.
        IS_First = False
    End Sub

    ''' <summary>
    ''' Database name of the target period, used as a three-part prefix (Name_Dore_2.dbo.Table); it
    ''' stays empty until a period is selected.
    ''' </summary>
    Dim Name_Dore_2 As String
    ''' <summary>
    ''' Rebuilds the temporary view and reloads the grid; when is_Diff is True, only rows whose
    ''' account or sub-heading name differs in the target period are kept.
    ''' </summary>
    Sub SMA(Optional ByVal is_Diff As Boolean = False)
        ESH_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Dim SQL, Select_PR, Group_PR, Select_Hz As String
        Select_PR = ""
        Group_PR = ""
        Select_Hz = ""
        ' Name_View is Nothing on the first call, and VB treats that as equal to "", so nothing is
        ' dropped then.
        If Name_View <> "" Then E_Data.Sql_Command(Me, " Del_Filde " & Name_View)
        Name_View = Mdls_Sarresid.Mdl_TMP_Name("V_Sod_")
        ' Target-period name columns are added only when a target period exists; the grid code
        ' below relies on them being columns 9 and 10.
        If CMB_Dore.Items.Count > 0 Then
            Select_PR = "," & Name_Dore_2 & ".dbo.H_Name_Hesab(SS.Code_H,'/') as Name_H_Dore"
            Select_PR &= "," & Name_Dore_2 & ".dbo.H_Name_Sarfasl(SS.Code_SF) as Name_SF_Dore"
        End If
        ' Project and cost centre are added to both SELECT and GROUP BY only when checked;
        ' otherwise Null placeholders keep the column list fixed for the grid and S_Data.
        If CHB_PR.Checked Then
            Group_PR = ", SS.Code_Pr"
            Select_PR &= Group_PR
        Else
            Select_PR &= ", Null as Code_Pr"
        End If

        If CHB_Hz.Checked Then
            Select_Hz = ", SS.Code_Hz"
            Select_PR &= Select_Hz
        Else
            Select_PR &= ", Null as Code_Hz"
        End If

        SQL = "Create View " & Name_View & " AS "
        ' Bed and Bes are built from the net debit-minus-credit and credit-minus-debit amounts,
        ' each passed through UDF_M_Bed.
        SQL &= " SELECT SS.Code_H, H.Name_H,SS.Code_SF, dbo.H_Sarfasl.Name_SF, dbo.UDF_M_Bed(SUM(SS.Bed)-SUM(SS.Bes),0) AS Bed, dbo.UDF_M_Bed(SUM(SS.Bes)-SUM(SS.Bed),0) AS Bes " & _
                Select_PR
        SQL &= " FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S INNER JOIN dbo.H_Hesab H ON SS.Code_H = H.Code_H "
        ' Joins each account to its top-level parent, found from the first H_Sath(0).Len_Sath
        ' characters of its code, to reach the parent's group.
        SQL &= " INNER JOIN dbo.H_Hesab H2 ON Left(SS.Code_H," & H_Sath(0).Len_Sath & ")= H2.Code_H INNER JOIN dbo.H_Groh G ON G.Code_Groh = H2.Code_Groh "
        ' Only lines from vouchers with BGN = 1 and BGM above 2, under groups with Noe_Taraz = 1,
        ' are totalled.
        SQL &= " LEFT OUTER JOIN dbo.H_Sarfasl ON SS.Code_SF = dbo.H_Sarfasl.Code_SF WHERE (S.BGN = 1) AND (S.BGM > 2) AND G.Noe_Taraz  = 1 "
        If is_Diff Then
            SQL &= " AND (" & Name_Dore_2 & ".dbo.H_Name_Hesab(SS.Code_H,'/') <> dbo.H_Name_Hesab(SS.Code_H,'/')"
            SQL &= " OR " & Name_Dore_2 & ".dbo.H_Name_Sarfasl(SS.Code_SF) <> dbo.H_Name_Sarfasl(SS.Code_SF)"
            SQL &= ")"
        End If
        ' Group_PR and Select_Hz are either empty or ", SS.Code_Pr"/", SS.Code_Hz", so the
        ' grouping matches the optional columns selected above.
        SQL &= " GROUP BY SS.Code_H, SS.Code_SF, dbo.H_Sarfasl.Name_SF, H.Name_H " & Group_PR & Select_Hz
        ' Groups whose debits and credits already net to zero are left out of the voucher.
        SQL &= " HAVING SUM(SS.Bed) <> SUM(SS.Bes)"

        If Not E_Data.Sql_Command(Me, SQL) Then
            ESH_Public.Mdl_Wait_Remove(Me)
            Return
        End If
        ' Numbers rows by account code for display; the two extra columns appear only when a
        ' target period exists.
        SQL = "Select ROW_NUMBER() OVER(ORDER BY Code_H) As [radif] , Code_H, Name_H, Code_SF, Name_SF, Bed, Bes,Code_Pr,Code_Hz " & IIf(CMB_Dore.Items.Count > 0, ",Name_H_Dore As [نام حساب در دوره جدید],Name_SF_Dore As [نام سرفصل در دوره جدید]", "") & " From " & Name_View
        If Not E_Data.SMA(Me, DGW, SQL) Then
            ESH_Public.Mdl_Wait_Remove(Me)
            Return
        End If
        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد حساب"
            .Columns(2).HeaderText = "عنوان حساب"
            .Columns(3).HeaderText = "كد سرفصل"
            .Columns(4).HeaderText = "عنوان سرفصل"
            .Columns(5).HeaderText = "بدهكار"
            .Columns(6).HeaderText = "بستانكار"
            .Columns(7).HeaderText = "پروژه"
            .Columns(8).HeaderText = "مركز هزينه"
            .Columns(0).Width = 45
            .Columns(1).Width = 90
            .Columns(2).Width = 250
            .Columns(3).Width = 70
            .Columns(4).Width = 150
            .Columns(5).Width = 120
            .Columns(6).Width = 120
            .Columns(7).Width = 50
            .Columns(8).Width = 50
            Dif_Count = 0
            ' Columns 9 and 10 exist only when a target period is selected, so this check also
            ' decides whether mismatch checking runs at all.
            If .Columns.Count > 9 Then
                .Columns(9).Width = 400
                .Columns(10).Width = 150
                For i As Integer = 0 To .Rows.Count - 1
                    ' An empty target-period account name counts as a mismatch, and both
                    ' account-name cells are marked red.
                    If ESH_Public.Null_Load(.Rows(i).Cells(9).Value) = "" Then
                        .Rows(i).Cells(2).Style.BackColor = Color.Red
                        .Rows(i).Cells(9).Style.BackColor = Color.Red
                        Dif_Count += 1
                    End If
                    ' A sub-heading name that differs between the two periods counts as a second,
                    ' separate mismatch for that row.
                    If ESH_Public.Null_Load(.Rows(i).Cells(4).Value) <> ESH_Public.Null_Load(.Rows(i).Cells(10).Value) Then
                        .Rows(i).Cells(4).Style.BackColor = Color.Red
                        .Rows(i).Cells(10).Style.BackColor = Color.Red
                        Dif_Count += 1
                    End If
                Next
            End If
            ' Mismatches block saving only when an opening voucher is requested; the copy button
            ' and the filter checkbox are then shown instead of the save button.
            If Checkbox2.Checked Then
                lblDif.Text = "تعداد " & Dif_Count & "عدد مغایرت حساب و سرفصل با دوره جدید وجود دارد"
                If Dif_Count > 0 Then
                    lblDif.Visible = True
                    CmdSave.Visible = False
                    cmd_Hesab.Visible = True
                    CHB_Diff.Visible = True
                Else
                    lblDif.Visible = False
                    CmdSave.Visible = True
                    cmd_Hesab.Visible = False
                    CHB_Diff.Visible = False
                End If
            Else
                lblDif.Visible = False
                CmdSave.Visible = True
                cmd_Hesab.Visible = False
                CHB_Diff.Visible = False
            End If
        End With
        ESH_Public.Mdl_Wait_Remove(Me)
    End Sub

    ''' <summary>
    ''' Enter moves focus through the fields in entry order; Z_KeyLost events from the date controls
    ''' are handled here too.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSharh2.KeyPress, _
                txtSharh1.KeyPress, txtCode1.KeyPress, _
             txtCode2.KeyPress, CMB_BGM2.KeyPress, CMB_BGM1.KeyPress, CMB_Dore.KeyPress, _
             Z_Date2.Z_KeyLost, Z_Date1.Z_KeyLost
        ' Pressing "+" in an empty description box fills in the last description in
        ' HS_Sharh_Sanad.
        If sender.name = txtSharh1.Name And txtSharh1.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If HS_Sharh_Sanad.Count > 0 Then txtSharh1.Text = HS_Sharh_Sanad.Item(HS_Sharh_Sanad.Count - 1)
        End If
        ' Every key other than Enter is ignored by the focus chain below.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode1.Name
                If Val(txtCode1.Text) > 0 Then Z_Date1.Focus()
            Case Z_Date1.Name
                txtSharh1.Focus()
            Case txtSharh1.Name
                If txtSharh1.Text = Nothing Then Exit Sub
                CMB_BGM1.Focus()
            Case CMB_BGM1.Name
                CMB_Dore.Focus()
            Case CMB_Dore.Name
                txtCode2.Focus()
            Case txtCode2.Name
                If Val(txtCode2.Text) > 0 Then Z_Date2.Focus()
            Case Z_Date2.Name
                txtSharh2.Focus()
            Case txtSharh2.Name
                ' An empty opening description stops the chain; a filled one leaves focus where it
                ' is.
                If txtSharh2.Text = Nothing Then Exit Sub
            Case CMB_BGM2.Name
                CmdSave.Focus()
        End Select
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Also blocks the Enter key route and any direct call while SMA has hidden the button
        ' because of mismatches.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If DGW.Rows.Count < 1 Then Exit Sub
        If txtCode1.Text = Nothing Then
            E_Error.EmptyError(txtCode1, Label1.Text)
            Exit Sub
        End If
        If txtSharh1.Text = Nothing Then
            E_Error.EmptyError(txtSharh1, "شرح سند ")
            Exit Sub
        End If
        ' Mdl_Sanad_Date checks the closing date; Exit Sub on False relies on it to have told the
        ' user why.
        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub
        ' Target period, voucher number and description are required only when an opening voucher
        ' will be written.
        If Checkbox2.Checked Then
            If CMB_Dore.SelectedIndex = -1 Then
                E_Error.EmptyError(CMB_Dore, "دوره مالي ")
                Exit Sub
            End If
            If txtCode2.Text = Nothing Then
                E_Error.EmptyError(txtCode2, Label8.Text)
                Exit Sub
            End If
            If txtSharh2.Text = Nothing Then
                E_Error.EmptyError(txtSharh2, "شرح سند ")
                Exit Sub
            End If
        End If
        ' The closing and opening counter accounts are required only when balancing lines are
        ' requested.
        If Checkbox1.Checked Then
            If Z_Hesab1.Text = Nothing Then
                E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption)
                Exit Sub
            End If
            If Z_Hesab2.Text = Nothing Then
                E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption)
                Exit Sub
            End If
            If Not Z_Sarfasl1.IS_Sarfasl_Ejbar(True) Then Exit Sub
            If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
        End If
        If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
        ' A successful save drops the view and sets DialogResult, which closes the form when it is
        ' shown modally.
        If S_Data() Then
            E_Error.MDL_MsgBox("سند اختتاميه با موفقيت صادر شد", ESH_Error.Noe_Msgbox.vbInformation_Ok, "")
            E_Data.Sql_Command(Me, " Del_Filde " & Name_View)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    ''' <summary>
    ''' Writes the closing voucher to the current database and, when Checkbox2 is checked, the
    ''' opening voucher to Name_Dore_2, all inside one "HMS" transaction that is rolled back on any
    ''' failed step.
    ''' </summary>
    Function S_Data() As Boolean
        Dim SQL As String
        Dim Code_S_H As Double
        Dim Bgn_Sanad, Bgn_Sanad_H As Zen_Noe_Sanad_BGN

        ' Maps combo positions 0, 1 and 2 to voucher kinds; the value goes into the BGM column,
        ' while BGN is always written as 1.
        Select Case CMB_BGM1.SelectedIndex
            Case 0 : Bgn_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1 : Bgn_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2 : Bgn_Sanad = Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select

        Select Case CMB_BGM2.SelectedIndex
            Case 0 : Bgn_Sanad_H = Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1 : Bgn_Sanad_H = Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2 : Bgn_Sanad_H = Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select

        Code_S_H = Val(txtCode1.Text)

        ' The header insert is held back and sent later in one command together with the line
        ' insert.
        SQL = "  INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys,Code_Shobe) "
        SQL &= " VALUES( "
        SQL &= "  " & Code_S_H & " "
        SQL &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
        SQL &= ",'" & Replace(txtSharh1.Text, "'", "''") & "' "
        SQL &= ", " & ESH_User.z_User.Code_User & " "
        SQL &= ", " & 1 & " "
        SQL &= ", " & Bgn_Sanad & " "
        SQL &= ", " & 90 & " "
        SQL &= ", " & ESH_User.z_User.Level_User
        SQL &= ", " & ID_SYS & " "
        SQL &= ", " & Z_SH_Shobe.Null_String() & ")"


        Dim Sql_Str As String
        ' Noe = 0 marks account lines copied from the view; the opening voucher later picks them
        ' out by this flag.
        Sql_Str = " Select 0 as Noe,ROW_NUMBER() OVER(ORDER BY Code_H) as RowNum," & Code_S_H & " as Code_S,Code_H,Code_SF," _
                    & "'" & Replace(txtSharh1.Text, "'", "''") & "' as Sharh,Bed,Bes,Code_Pr,Code_Hz," & 90 & " as Source,1 as BGN From " & Name_View

        Dim Name_View_Tmp As String = Mdls_Sarresid.Mdl_TMP_Name("V_tmp_")
        If Checkbox1.Checked Then
            ' Noe = 1 lines put everything on one counter account with Bes and Bed swapped.
            ' Example: a view row with Bed 300 and Bes 0 becomes a counter row with Bed 0 and Bes
            ' 300 here.
            Sql_Str &= " Union SELECT  1 as Noe,ROW_NUMBER() OVER(ORDER BY Code_H) as RowNum ," & Code_S_H & ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "'," & _
            ESH_Public.Null_Save(Z_Sarfasl1.z_ID) & ",'حساب اختتامیه - " & Replace(txtSharh1.Text, "'", "''") & "',Bes, Bed,Code_Pr,Code_Hz," & Zen_Noe_Sanad.zMaly & ",1 from " & Name_View
        End If

        E_Data.Begin_Transaction("HMS")

        If Not E_Data.Sql_Command(Me, "Create View " & Name_View_Tmp & " As " & Sql_Str) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If

        ' The column list says Bes,Bed but the SELECT gives Bed,Bes, so each side is swapped
        ' again. Example: the account row of 300 debit is posted as 300 credit, and its counter
        ' row as 300 debit, so the voucher balances.
        SQL &= "; INSERT INTO HS_SSanad (Code_S,Code_H,Code_SF,Sharh,Bes,Bed,Code_Pr,Code_Hz,Source,BGN) Select " _
                    & Code_S_H & ",Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,BGN From " & Name_View_Tmp & " Order By RowNum,Bes"

        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If
        If Checkbox2.Checked Then
            ' From here on, Code_S_H holds the opening voucher number in the target database.
            Code_S_H = Val(txtCode2.Text)
            SQL = " ;INSERT INTO " & Name_Dore_2 & ".dbo.HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys,Code_Shobe) "
            SQL &= " VALUES( "
            SQL &= "  " & Code_S_H & " "
            SQL &= ",'" & Replace(Z_Date2.Text, "'", "''") & "' "
            SQL &= ",'" & Replace(txtSharh2.Text, "'", "''") & "' "
            SQL &= ", " & ESH_User.z_User.Code_User & " "
            SQL &= ", " & 1 & " "
            SQL &= ", " & Bgn_Sanad_H & " "
            SQL &= ", " & 90 & " "
            SQL &= ", " & ESH_User.z_User.Level_User

            SQL &= ", " & ID_SYS & " "
            SQL &= ", " & Z_SH_Shobe.Null_String() & ")"
            If Not E_Data.Sql_Command(Me, SQL) Then
                E_Data.RollBack_Transaction(Me, "HMS")
                Return False
            End If

            ' The opening lines take Bed and Bes straight from the temporary view. Example: the
            ' account row of 300 debit opens in the new period as 300 debit again.
            Sql_Str = " Select ROW_NUMBER() OVER(ORDER BY Code_H) as RowNum," & Code_S_H & "as Code_S,Code_H,Code_SF,'" & Replace(txtSharh2.Text, "'", "''") & "'as Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,BGN From " & Name_View_Tmp & " Where Noe = 0 "
            If Checkbox1.Checked Then
                ' The counter rows in Name_View_Tmp already hold Bed 0 and Bes 300 for that
                ' example, so the opening counter account takes 300 credit.
                Sql_Str &= " Union ALL Select ROW_NUMBER() OVER(ORDER BY Code_H) as RowNum ," & Code_S_H & ",'" & Replace(Z_Hesab2.z_ID, "'", "''") & "'," & _
                ESH_Public.Null_Save(Z_Sarfasl2.z_ID) & ",'حساب افتتاحیه - " & Replace(txtSharh2.Text, "'", "''") & "',Bed,Bes,Code_Pr,Code_Hz," & Zen_Noe_Sanad.zMaly & ",1 From " & Name_View_Tmp & " Where Noe = 1 "
            End If
            If Not E_Data.Sql_Command(Me, "Create View " & Name_View_Tmp & "x As " & Sql_Str) Then
                E_Data.RollBack_Transaction(Me, "HMS")
                Return False
            End If
            ' The ORDER BY sets the order in which the rows are selected for the insert.
            SQL = " INSERT INTO " & Name_Dore_2 & ".dbo.HS_SSanad (Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,BGN) Select Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,BGN From " & Name_View_Tmp & "x Order By RowNum,Bes"
            If Not E_Data.Sql_Command(Me, SQL) Then
                E_Data.RollBack_Transaction(Me, "HMS")
                Return False
            End If
        End If

        ' The temporary views are dropped only after the commit.
        E_Data.Commit_Transaction("HMS")
        E_Data.Sql_Command(Me, " Del_Filde " & Name_View_Tmp)
        If Checkbox2.Checked Then E_Data.Sql_Command(Me, " Del_Filde " & Name_View_Tmp & "x")
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.ZN_Sanad_Promotion, txtCode1.Text, Me.Text & " " & CMB_Dore.Text)
        Return True
    End Function

    ''' <summary>
    ''' Finds the chosen period's codes by matching the "period - company" display text, then
    ''' resolves its database name, its next voucher number and a new grid.
    ''' </summary>
    Private Sub CMB_Dore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Dore.SelectedIndexChanged
        Dim Code_Dore_id_2, Code_Comp_id_2 As Long
        Code_Dore_id_2 = ESH_SData.Find_Dual_Data(Me, "SELECT D.Code_Dore,D.Code_Comp FROM dbo.E_Company AS C INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp " & _
            " Where D.Name_Dore + ' - ' + C.Name_Comp ='" & Replace(CMB_Dore.SelectedItem.ToString(), "'", "''") & "'", Code_Comp_id_2)
        Name_Dore_2 = Mdls_Sarresid.Dore_Name_DB(Code_Comp_id_2, Code_Dore_id_2)
        ' Next free voucher number in the target database's HS_Sanad.
        txtCode2.Text = E_Data.Max_Data(Me, Name_Dore_2 & ".dbo.HS_Sanad", "Code_S", 1)
        ' Rebuilds without the is_Diff filter, whatever CHB_Diff shows.
        SMA()
    End Sub

    ''' <summary>
    ''' Copies to the target period the accounts, sub-headings, cost centres and projects it lacks
    ''' by code, then links sub-headings to accounts, all in one transaction. Rows whose code
    ''' already exists are not updated, so a name that differs under the same code stays different.
    ''' </summary>
    Private Function Hesab_Maly_Diff() As Boolean
        E_Data.Begin_Transaction("HMS")
        ' SELECT H1.* requires H_Hesab to have the same columns, in the same order, in both
        ' databases.
        Dim SQL As String = " insert into " & Name_Dore_2 & ".dbo.H_Hesab Select H1.* From H_Hesab H1 Left Join " & Name_Dore_2 & ".dbo.H_Hesab H2 On H1.Code_H = H2.Code_H Where H2.Code_H is null "
        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If
        ' A sub-heading is also skipped when a sub-heading with the same name already exists in
        ' the target, even under another code.
        SQL = " insert into " & Name_Dore_2 & ".dbo.H_Sarfasl Select H1.* From H_Sarfasl H1 Left Join " & Name_Dore_2 & ".dbo.H_Sarfasl H2 On H1.Code_SF = H2.Code_SF Where H2.Code_SF is null AND H1.Name_SF Not In (Select Name_SF From " & Name_Dore_2 & ".dbo.H_Sarfasl) "
        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If

        SQL = " insert into " & Name_Dore_2 & ".dbo.H_Hazineh Select H1.* From H_Hazineh H1 Left Join " & Name_Dore_2 & ".dbo.H_Hazineh H2 On H1.Code_Hz = H2.Code_Hz Where H2.Code_Hz is null "
        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If

        SQL = " insert into " & Name_Dore_2 & ".dbo.H_Project Select H1.* From H_Project H1 Left Join " & Name_Dore_2 & ".dbo.H_Project H2 On H1.Code_Pr = H2.Code_Pr Where H2.Code_Pr is null "
        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If

        ' Account and sub-heading pairs come from the target period's own voucher lines; the key
        ' HL is the account code, "_" and the trimmed sub-heading code, and pairs already present
        ' are skipped.
        SQL = " insert into " & Name_Dore_2 & ".dbo.H_Sarfasl_H Select Distinct Code_SF,Code_H,Code_H + '_'+ ltrim(Code_SF) From  " & Name_Dore_2 & ".dbo.HS_SSanad Where Code_SF > 0 AND Code_H + '_'+ ltrim(Code_SF) Not in(Select HL From  " & Name_Dore_2 & ".dbo.H_Sarfasl_H)"
        If Not E_Data.Sql_Command(Me, SQL) Then
            E_Data.RollBack_Transaction(Me, "HMS")
            Return False
        End If

        E_Data.Commit_Transaction("HMS")
        Return True
    End Function



    Private Sub Checkbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Checkbox1.CheckedChanged
        Z_Hesab1.Enabled = Checkbox1.Checked
        Z_Sarfasl1.Enabled = Checkbox1.Checked
        Z_Hesab2.Enabled = Checkbox1.Checked
        Z_Sarfasl2.Enabled = Checkbox1.Checked
    End Sub


    ''' <summary>
    ''' Turning off the opening voucher shows the save button again, because mismatches only matter
    ''' when an opening voucher is written.
    ''' </summary>
    Private Sub Checkbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Checkbox2.CheckedChanged
        GroupBox3.Enabled = Checkbox2.Checked
        GroupBox4.Enabled = Checkbox2.Checked
        Checkbox1.Enabled = Checkbox2.Checked
        If Not Checkbox2.Checked Then
            CmdSave.Visible = True
        ElseIf Not IS_First Then
            SMA(CHB_Diff.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The project and cost-centre checkboxes change the grouping, so the view must be rebuilt.
    ''' </summary>
    Private Sub CHB_PR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_PR.CheckedChanged
        If Not IS_First Then SMA()
    End Sub

    Private Sub CHB_Hz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Hz.CheckedChanged
        If Not IS_First Then SMA()
    End Sub

    Private Sub cmd_Hesab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Hesab.Click
        If E_Error.MDL_MsgBox("آیا مایل به ایجاد حسابها و سرفصلهای دارای مغایرت در " & CMB_Dore.Text & " هستید؟", ESH_Error.Noe_Msgbox.vbQuestion_YesNo, Me.Text) = MsgBoxResult.Yes Then
            If Hesab_Maly_Diff() Then SMA()
        End If
    End Sub

    ''' <summary>
    ''' No IS_First guard is used here; the filter checkbox stays hidden until SMA finds mismatches.
    ''' </summary>
    Private Sub CHB_Diff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Diff.CheckedChanged
        SMA(CHB_Diff.Checked)
    End Sub
End Class
