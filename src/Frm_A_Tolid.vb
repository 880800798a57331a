Imports System.Data.SqlClient
''' <summary>
''' Edits one production voucher: a header row in A_Tolid plus detail lines held in a per-form temp
''' table until saved. The voucher kind comes from TableName, and an existing voucher is chosen by
''' TableCode.
''' </summary>
Public Class Frm_A_Tolid
    Dim EditMode As Boolean = False
    Dim Find_Num As String
    Dim StrFind As String
    ''' <summary>
    ''' Temp table name, "#" plus Mdl_TMP_Name; SMA creates the table on its first call and later
    ''' calls reuse it.
    ''' </summary>
    Dim Name_TMP_Data As String
    ''' <summary>
    ''' Set by the caller to the voucher kind; Frm_Load assigns it into Noe_Faktor, and Empty later
    ''' resets it.
    ''' </summary>
    Public TableName As String
    ''' <summary>
    ''' Zero means a new voucher; a positive value is the Code_T that SMA and L_Data load and that
    ''' S_Data updates in place.
    ''' </summary>
    Public TableCode As Long
    Dim Noe_Faktor As Zen_Noe_Faktor
    Dim Code_AN As Long
    ''' <summary>
    ''' Returned as DialogResult on close; it starts as No and becomes Yes after a successful save.
    ''' </summary>
    Private Back_SMA As System.Windows.Forms.DialogResult
    Public isSelect As Boolean
    Public MainIsSelect As Boolean
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.DialogResult = Back_SMA
        Mdl_FrmClosing(Me)
    End Sub
    ''' <summary>
    ''' Runs Del_Filde with the temp table name before returning Back_SMA to the caller.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        E_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'")
        Me.DialogResult = Back_SMA
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Without Sanad_Edit, Save is disabled and hidden here, and Frm_Load and MDL_Ob_ENTM also
        ' keep it off.
        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If
        Shobe_Load(Z_SH_Shobe)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Back_SMA = Windows.Forms.DialogResult.No
        ESH_User.Mdl_Lelvel_Local(cmbUser, False)

        ' Save needs both A_Is_Editble and the edit permission; the line buttons only need
        ' A_Is_Editble.
        CmdSave.Visible = A_Is_Editble And ESH_User.z_User.Sanad_Edit
        CmdNew.Visible = A_Is_Editble
        CmdSNew.Visible = A_Is_Editble
        CmdSEdit.Visible = A_Is_Editble

        '1- Select
        Noe_Faktor = TableName
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_T_Tolid : Me.Text = "حواله تولید" : GRP.Text = "ماده تولید شده"
            Case Zen_Noe_Faktor.F_T_Tolid_Riz : Me.Text = "حواله تولید جزء" : GRP.Text = "ماده اولیه"
        End Select
        ' An existing voucher first gets its detail lines copied into the temp table, then its
        ' header, then one MDL_Ob_ENTM toggle. A new one runs SMA with TableCode 0 to create an
        ' empty temp table, then CmdNew_Click.
        If TableCode > 0 Then
            SMA()
            L_Data()
            MDL_Ob_ENTM()
        Else
            '2- New
            SMA()
            CmdNew_Click(CmdNew, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Fills the unit label from the item's Code_VH whenever the picked item changes; an empty
    ''' selection leaves the label as it was.
    ''' </summary>
    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change
        If sender.Text = "" Then Exit Sub
        lblVahed.Text = CStr(E_Data.Find_Data(Me, "Select Name_VH FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Val(Z_S_Kala.z_ID)))
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtCode.KeyPress, txtSN.KeyPress, Z_Date1.Z_KeyLost, _
    Z_S_Hazine.Z_KeyLost, Z_S_Project.Z_KeyLost, Z_S_Anbar.Z_KeyLost, Z_S_Kala.Z_KeyLost, txtNUM.KeyPress, cmbUser.KeyPress, txtSharh.KeyPress

        ' Code and serial keystrokes pass through Mdl_Num_Adad before the Enter handling below.
        Select Case sender.Name
            Case txtCode.Name, txtSN.Name : Call Mdl_Num_Adad(e)
        End Select
        
        ' Only Enter moves focus; every other key ends here.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name     'Tarikh
                ' Focus stays on the code box until it holds a positive number.
                If Val(txtCode.Text) > 0 Then Z_Date1.Focus()
            Case Z_Date1.Name
                txtSN.Focus()
            Case txtSN.Name
                Z_S_Anbar.Focus()
            Case Z_S_Anbar.Name
                Z_S_Kala.Focus()
            Case Z_S_Kala.Name
                txtNUM.Focus()
            Case txtNUM.Name
                ' A zero or negative quantity keeps focus in the quantity box. Otherwise the
                ' project and cost fields are visited only when MDL_IS_Project and MDL_IS_Hazineh
                ' allow them.
                If Val(txtNUM.Text) <= 0 Then Exit Sub
                If MDL_IS_Project(Me) Then
                    Z_S_Project.Focus()
                Else
                    CmdSNew.Focus()
                End If

            Case Z_S_Project.Name : If MDL_IS_Hazineh(Me) Then Z_S_Hazine.Focus() Else CmdSNew.Focus()
            Case Z_S_Hazine.Name : CmdSNew.Focus()
            Case cmbUser.Name : txtSharh.Focus()
            Case txtSharh.Name
                If DGW.RowCount > 0 Then CmdSNew.Focus() Else CmdSave.Focus()

        End Select
    End Sub
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If Not e.KeyCode = Keys.Enter Then Exit Sub
        ' Marking the key handled stops the grid from moving to the next row on Enter. An empty
        ' grid opens a new line instead.
        e.Handled = True

        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            '2- New
            CmdSNew_Click(CmdSNew, Nothing)
        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        ' When CmdNew is disabled the form is already in its editing state, so the call adds a
        ' detail line instead of starting a new voucher.
        If Not CmdNew.Enabled Then CmdSNew_Click(CmdSNew, e) : Exit Sub
        ' Flips every control's Enabled state, so it must run exactly once per change of mode.
        MDL_Ob_ENTM()
        Empty()

        If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)
        ' Proposes the next voucher number from A_Tolid.Code_T through Max_Data.
        txtCode.Text = E_Data.Max_Data(Me, "A_Tolid", "Code_T")

        ' Both kinds do the same thing: they empty the temp table and refresh the grid only if it
        ' still shows rows. A failed delete leaves focus where it was.
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_T_Tolid
                If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data) Then Exit Sub
                If DGW.RowCount > 0 Then SMA()

            Case Zen_Noe_Faktor.F_T_Tolid_Riz
                If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data) Then Exit Sub
                If DGW.RowCount > 0 Then SMA()
        End Select
       
        FOCUS_(txtCode)
    End Sub
    Private Sub Empty()
        ' Resetting TableCode to 0 makes the next S_Data insert a new header instead of updating
        ' the previous one.
        TableCode = 0
        TableName = Nothing
        txtCode.Clear()
        txtSharh.Clear()
        Z_Date1.Text = MeDate
        cmbUser.SelectedIndex = 0

        Z_S_Anbar.Clear()
        Z_S_Kala.Clear()
        Z_S_Hazine.Clear()
        Z_S_Project.Clear()
        txtSN.Clear()
        txtNUM.Clear()
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If DGW.RowCount = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Delete() Then Exit Sub
        ' The last grid cell holds ID_FT (column 9, hidden) and identifies the temp row; cell 3 is
        ' the item name shown in the prompt. The grid is refreshed only when the delete is
        ' confirmed.
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_FT", CStr(DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value), "", " آيا مايل به حذف " & Chr(13) & Chr(10) & "'" & DGW.CurrentRow.Cells(3).Value & "'" & Chr(13) & Chr(10) & " هستيد؟") Then SMA()
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Edit() Then Exit Sub
        ' The line editor opens modally on the row's ID_FT, with the temp table name, voucher
        ' number and date, and this form as Meform.
        With New Frm_A_Tolid_Sabt()
            .N_F = Noe_Faktor
            .Meform = Me                           'Az Name Form Edit Shavad.
            .TableCOde = DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value
            .TableName = Name_TMP_Data
            .cCode_F = Val(txtCode.Text)
            .cDate_F = Z_Date1.Text
            .ShowDialog(Me)
        End With
    End Sub
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        CmdSNew.Focus()
        With New Frm_A_Tolid_Sabt()
            .N_F = Noe_Faktor
            .cCode_F = Val(txtCode.Text)
            .cDate_F = Z_Date1.Text
            ' Nothing becomes 0 for the numeric TableCOde, so the line editor starts a new line.
            .TableCOde = Nothing
            .TableName = Name_TMP_Data
            .Meform = Me       'Az Name Form Edit Shavad.
            .ShowDialog(Me)
        End With
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Also guards calls from code and keyboard paths, since Enter on the description box can
        ' focus Save.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        '1- Taeen Sharteha
        If Not txtCode.Check_Validate() Then Exit Sub
        ' Checks run in a fixed order (store, item, positive quantity, document date, branch) and
        ' stop at the first failure.
        If Z_S_Anbar.Text = Nothing Then
            E_Error.EmptyError(Z_S_Anbar, Z_S_Anbar.z_Caption) : Exit Sub
        ElseIf Z_S_Kala.Text = Nothing Then
            E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption) : Exit Sub
        ElseIf Val(txtNUM.Text) <= 0 Then
            E_Error.EmptyError(txtNUM, lbl.Text) : Exit Sub
        ElseIf Not Mdl_Sanad_Date(Z_Date1.Text) Then
            Exit Sub
        ElseIf Not Z_SH_Shobe.Check_Validate() Then
            Exit Sub
        End If
        '2- Zakhire dar BD
        If S_Data() Then
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.US_UA, Me.txtCode.Text, Me.Text & " " & Me.txtSharh.Text)
            Back_SMA = Windows.Forms.DialogResult.Yes
            MDL_Ob_ENTM()
            Empty()
            CmdNew.Focus()
        End If
    End Sub
    ''' <summary>
    ''' IIf(x, False, True) is Not x, so each control's Enabled state is inverted. Save is also
    ''' ANDed with Sanad_Edit, so it can only turn on for users with edit rights.
    ''' </summary>
    Sub MDL_Ob_ENTM()    '31mordad93
        CmdSave.Enabled = IIf(CmdSave.Enabled, False, True) And ESH_User.z_User.Sanad_Edit
        CmdSNew.Enabled = IIf(CmdSNew.Enabled, False, True)
        CmdSEdit.Enabled = IIf(CmdSEdit.Enabled, False, True)
        CmdSDelete.Enabled = IIf(CmdSDelete.Enabled, False, True)

        txtCode.Enabled = IIf(txtCode.Enabled, False, True)
        txtSharh.Enabled = IIf(txtSharh.Enabled, False, True)
        Z_Date1.Enabled = IIf(Z_Date1.Enabled, False, True)
        cmbUser.Enabled = IIf(cmbUser.Enabled, False, True)

        DGW.Enabled = IIf(DGW.Enabled, False, True)

        txtSN.Enabled = IIf(txtSN.Enabled, False, True)
        txtNUM.Enabled = IIf(txtNUM.Enabled, False, True)
        CmdNew.Enabled = IIf(CmdNew.Enabled, False, True)
        Z_S_Anbar.Enabled = IIf(Z_S_Anbar.Enabled, False, True)
        Z_S_Kala.Enabled = IIf(Z_S_Kala.Enabled, False, True)
        Z_S_Hazine.Enabled = IIf(Z_S_Hazine.Enabled, False, True)
        Z_S_Project.Enabled = IIf(Z_S_Project.Enabled, False, True)

    End Sub
    Public Sub SMA()
        Dim SQLString As String = ""
        Dim fx As Long = 0
        ' The temp table is created and filled once per form. Its columns mirror A_Tolid_DTL plus
        ' an identity ID_FT, which numbers the copied lines in their saved ID_FT order.
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = "#" & Mdl_TMP_Name(Me.Name, True)
            Dim SQLString_CreateTBL As String = "CREATE TABLE  " & Name_TMP_Data & _
            " (ID_FT int IDENTITY(1,1) NOT NULL,Code_AN Int Not Null,Code_K int NOT NULL,Num_F Real NOT NULL,Code_AN2 Int Null,Code_K2 int NULL,Num_F2 Real NULL,Price_M Money Null)" & _
            " ON [PRIMARY]"
            If Not E_Data.Sql_Command(Me, SQLString_CreateTBL) Then Exit Sub
            If Not E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M) Select Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M From A_Tolid_DTL Where Code_T =" & Val(TableCode) & " Order By ID_FT") Then Exit Sub
        End If

        ' Remembers the selected row index so the selection can be restored after the reload.
        If DGW.RowCount > 0 Then fx = DGW.CurrentRow.Index
        ' Column order is relied on elsewhere by index: 1 store, 2 item code, 3 item name, 4
        ' quantity, 6 to 8 waste fields, 9 ID_FT. The inner joins leave out temp rows whose item
        ' or unit has no match.
        SQLString = "Select ROW_NUMBER() OVER(ORDER BY ID_FT) as 'radif' ,Code_AN,FK.Code_K,Name_K,FK.Num_F,A_Vahed.Name_VH,FK.Code_AN2,FK.Code_K2,FK.Num_F2, FK.ID_FT from " & Name_TMP_Data & " FK" & _
                    " Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K" & _
                    " Inner Join A_Vahed On A_T_Kala.Code_VH = A_Vahed.Code_VH" & _
                    " Order By ID_FT"

        If Not E_Data.SMA(Me, DGW, SQLString) Then Exit Sub
        With DGW
            ' The visible widths add up to 94% of the grid width, for example 47 px for column 0
            ' on a 940 px grid.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.06
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.2
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Width = .Width * 0.11
            .Columns(7).Width = .Width * 0.11
            .Columns(8).Width = .Width * 0.11
            .Columns(9).Visible = False

            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "انبار"
            .Columns(2).HeaderText = "كد كالا"
            .Columns(3).HeaderText = "نام كالا"
            .Columns(4).HeaderText = "تعداد"
            .Columns(5).HeaderText = "واحد"
            .Columns(6).HeaderText = "انبار ضایعات"
            .Columns(7).HeaderText = "کالای ضایعات"
            .Columns(8).HeaderText = "تعداد ضایعات"

            .Columns(9).HeaderText = "ID_FT"
        End With
        DGW.Focus()
        ' The selection is restored only for a non-first row that still exists; after deleting the
        ' last row, fx equals RowCount and nothing is selected.
        If DGW.RowCount > fx And fx > 0 Then DGW.Rows(fx).Selected = True

    End Sub
    Public Sub L_Data()
        ' Any runtime error while reading the header jumps to L0 and is shown through Error_Box.
        On Error GoTo L0
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me, DS, "Select * from A_Tolid Where Code_T =" & CStr(TableCode), , "DB") Then Exit Sub

        Dim DT As DataTable = DS.Tables("DB")
        ' An unknown Code_T leaves the fields unchanged.
        If DT.Rows.Count = 0 Then Exit Sub

        txtCode.Text = DT.Rows(0).Item("Code_T").ToString
        Z_Date1.Text = DT.Rows(0).Item("Date_T").ToString
        txtSharh.Text = DT.Rows(0).Item("Sharh_T").ToString
        txtSN.Text = DT.Rows(0).Item("SN_T").ToString
        txtNUM.Text = DT.Rows(0).Item("Num_K").ToString
        Code_AN = DT.Rows(0).Item("Code_AN")
        Z_S_Anbar.z_ID = CStr(Code_AN)

        Z_S_Kala.z_ID = DT.Rows(0).Item("Code_K").ToString
        ' Project, cost and branch may be NULL in the table, so they go through Null_Load.
        Z_S_Hazine.z_ID = ESH_Public.Null_Load(DT.Rows(0).Item("Code_Hz"))
        Z_S_Project.z_ID = ESH_Public.Null_Load(DT.Rows(0).Item("Code_Pr"))
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(DT.Rows(0).Item("Code_Shobe"))

        ' The combo index is the stored level minus the user's level: record level 5 with user
        ' level 3 selects index 2. A record below the user's level leaves no selection, and S_Data
        ' then keeps the stored Level_U.
        If DT.Rows(0).Item("Level_U") < ESH_User.z_User.Level_User Then
            cmbUser.SelectedIndex = -1
        Else
            cmbUser.SelectedIndex = DT.Rows(0).Item("Level_U") - ESH_User.z_User.Level_User
        End If
        DT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Function S_Data() As Boolean
        Dim SQLString As String = ""
        Dim SQL_Delete_DTL As String = ""
        Dim SQL_Insert_DTL As String = ""
        Dim SQLDeleteTblToFaktor As String = ""
        Dim SQLInsTblToFaktor As String = ""
        Dim fx As Integer

        Dim Code_Kala As Long
        Dim Mojudi_TMP As Double
        Dim Mojudi_DTL As Double
        Dim CodeTolid As Long
        Dim CodeAnbarTolid As Long
        Dim NumTolid As Double
        ' Before any write, every grid line is checked with Mdl_A_Mojodi. It gets the line
        ' quantity and the quantity already used for that item: other temp lines (Num_F+Num_F2,
        ' current ID_FT excluded) minus what this voucher saved before.
        For fx = 0 To DGW.RowCount - 1 ' mojudi Mavajod Dar TMP Dar STR datagrid VA  mojudi Dar Factorhe Moojood Kasr Mishavad ta mojudi Anbar kafi bashad 
            Code_Kala = CLng(DGW.Rows(fx).Cells(2).Value)
            ' Example: temp lines of item 7 are ID 1 (3+0) and ID 2 (2+1). Checking ID 1 gives 3;
            ' if the saved voucher held 4 of item 7, the value passed is 3-4 = -1.
            Mojudi_TMP = E_Data.Find_Data(Me, "Select ISNULL(SUM(Num_F+Num_F2),0) from " & Name_TMP_Data & " Where Code_K = " & Code_Kala & " AND ID_FT <> " & Val(DGW.Rows(fx).Cells(9).Value))
            Mojudi_DTL = E_Data.Find_Data(Me, "Select ISNULL(SUM(Num_F+Num_F2),0) from A_Tolid_DTL Where Code_K = " & Val(DGW.Rows(fx).Cells(2).Value) & " AND Code_T = " & TableCode)
            CodeTolid = TableCode
            CodeAnbarTolid = DGW.Rows(fx).Cells(1).Value
            NumTolid = Val(DGW.Rows(fx).Cells(4).Value)
            ' On failure the computed values are shown in a message and nothing is written.
            If Not Mdl_A_Mojodi(Me, NumTolid, (Mojudi_TMP) - (Mojudi_DTL), Code_Kala, CodeAnbarTolid, CodeTolid, Z_Date1.Text, False) Then
                E_Error.MDL_MsgBox(Name_TMP_Data & "" & Chr(13) & Chr(10) & Mojudi_TMP & "" & Chr(13) & Chr(10) & Mojudi_DTL & "" & Chr(13) & Chr(10) & CodeTolid & "" & Chr(13) & Chr(10) & CodeAnbarTolid & "" & Chr(13) & Chr(10) & Code_Kala & "" & Chr(13) & Chr(10) & NumTolid, CType(1, ESH.Error.ESH_Error.Noe_Msgbox))
                Return False
            End If
        Next

        'Tolid -------------------Anbar-----------
        If TableCode = 0 Then
            '1- Insert -- ->

            SQLString = "INSERT INTO A_Tolid (Code_T,Date_T,Code_AN,Code_K,Code_Pr,Code_Hz,Sharh_T,SN_T,Num_K,Code_User,BGN,Noe_F,Level_U,ID_Sys,Code_Shobe) "
            SQLString = SQLString & " VALUES( "
            SQLString = SQLString & "  " & Val(txtCode.Text) & " "
            SQLString = SQLString & ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            SQLString = SQLString & ", " & Val(Z_S_Anbar.z_ID) & " "
            SQLString = SQLString & ", " & Val(Z_S_Kala.z_ID) & " "
            SQLString = SQLString & ", " & ESH_Public.Null_Save(Z_S_Project.z_ID) & " "
            SQLString = SQLString & ", " & ESH_Public.Null_Save(Z_S_Hazine.z_ID) & " "
            SQLString = SQLString & ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            SQLString = SQLString & ",'" & Replace(txtSN.Text, "'", "''") & "' "
            SQLString = SQLString & "," & Val(txtNUM.Text)
            SQLString = SQLString & ", " & ESH_User.z_User.Code_User & " "
            SQLString = SQLString & ", " & 1 & " "
            SQLString = SQLString & ", " & Noe_Faktor & " "
            ' The stored level is the user's level plus the combo index.
            SQLString = SQLString & ", " & ESH_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            SQLString = SQLString & ", " & ID_SYS & " "
            SQLString = SQLString & "," & Z_SH_Shobe.Null_String
            SQLString = SQLString & ")"
        Else
            '2- Edit----------------------------------------------------
            SQLString = "Update A_Tolid Set "
            SQLString = SQLString & " Code_T  = " & Val(txtCode.Text) & " "
            SQLString = SQLString & ", Date_T  ='" & Replace(Z_Date1.Text, "'", "''") & "' "
            SQLString = SQLString & ", SN_T  ='" & Replace(txtSN.Text, "'", "''") & "' "
            SQLString = SQLString & ", Code_AN = " & Val(Z_S_Anbar.z_ID) & " "
            SQLString = SQLString & ", Code_K = " & Val(Z_S_Kala.z_ID) & " "
            SQLString = SQLString & ", NUM_K  = " & Val(txtNUM.Text)
            SQLString = SQLString & ", Code_Pr = " & ESH_Public.Null_Save(Z_S_Project.z_ID) & " "
            SQLString = SQLString & ", Code_Hz = " & ESH_Public.Null_Save(Z_S_Hazine.z_ID) & " "
            SQLString = SQLString & ", Sharh_T   ='" & Replace(txtSharh.Text, "'", "''") & "' "
            SQLString = SQLString & ", Code_User= " & ESH_User.z_User.Code_User & " "
            SQLString = SQLString & ", BGN= " & 1 & " "
            SQLString = SQLString & ", Noe_F= " & Noe_Faktor & " "
            ' An empty combo writes Level_U = Level_U, keeping the stored value.
            SQLString = SQLString & ", Level_U= " & IIf(cmbUser.SelectedIndex < 0, "Level_U", ESH_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            SQLString = SQLString & ", ID_SYS= " & ID_SYS & " "
            SQLString = SQLString & ", Code_Shobe = " & Z_SH_Shobe.Null_String
            SQLString = SQLString & " Where Code_T = " & TableCode
        End If

        ' Detail lines are replaced, not merged: rows under the old code are deleted, and all temp
        ' rows are inserted under the code now in txtCode, so renumbering a voucher moves its
        ' lines.
        SQL_Delete_DTL = "Delete From A_Tolid_DTL Where Code_T=" & Val(TableCode)
        SQL_Insert_DTL = "INSERT INTO A_Tolid_DTL (Code_T, Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M) Select " & Val(txtCode.Text) & ", Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M From " & Name_TMP_Data

        ' Header, detail delete and detail insert go to Sql_Command as one CRLF-joined batch.
        If Not E_Data.Sql_Command(Me, SQLString & Chr(13) & Chr(10) & SQL_Delete_DTL & Chr(13) & Chr(10) & SQL_Insert_DTL & Chr(13) & Chr(10) & SQLDeleteTblToFaktor & Chr(13) & Chr(10) & SQLInsTblToFaktor) Then Exit Function

        'Tolid --------------------------------------------------------------------------
        If Not E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data) Then Exit Function

        Back_SMA = Windows.Forms.DialogResult.Yes

        Return True
    End Function

    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click, TMI_RPT_Kartex.Click
        ' Context-menu items reuse the button handlers. The Kardex report uses the current row's
        ' item code (cell 2), store (cell 1) and the voucher date.
        Select Case sender.name
            Case TMI_New.Name : CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name : CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name : CmdSDelete_Click(CmdSDelete, e)
            Case TMI_RPT_Kartex.Name : If DGW.RowCount > 0 Then Mdl_A_G_Kardex(Me, Zen_Noe_Prv.zn_A_Kardex, Val(DGW.CurrentRow.Cells(2).Value), Val(DGW.CurrentRow.Cells(1).Value), Z_Date1.Text)
        End Select
    End Sub


    Private Sub cmd_Formula_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Formula.Click
        ' A formula is scaled by the produced quantity, so it needs a positive quantity first.
        If Val(txtNUM.Text) <= 0 Then
            E_Error.EmptyError(txtNUM, lbl.Text)
            Exit Sub
        End If
        ' A return value of 0 or less means no formula was picked, and nothing changes.
        Dim CCFT As Long = MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_A_F_Tolid_Formula, True)
        If CCFT > 0 Then
            If E_Error.MDL_MsgBox(String.Format("مایل استفاده از فرمول به مقدار *{0} هستید؟", txtNUM.Text), ESH.Error.ESH_Error.Noe_Msgbox.Yes_No) = MsgBoxResult.Yes Then
                ' The existing temp lines are deleted first, so applying a formula replaces the
                ' lines instead of adding to them.
                If Not E_Data.Sql_Command(Me, String.Format("DELETE FROM {0} ", Name_TMP_Data)) Then Exit Sub
                ' Each formula line's Num_F is multiplied by the quantity, for example 2.5 per
                ' unit times 4 gives 10. Waste store and item are NULL, waste quantity is 0, and
                ' ordering by ID_FTF gives the new ID_FT values the formula's order.
                If Not E_Data.Sql_Command(Me, String.Format("INSERT INTO {0} (Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M) Select Code_AN,Code_K,Num_F * {1},NULL,NULL,0,Price_M 
                    From A_Tolid_Formula_DTL Where Code_TF ={2} Order By ID_FTF", Name_TMP_Data, txtNUM.Z_Val, CCFT)) Then Exit Sub

                SMA()

            End If
        End If
    End Sub
End Class
