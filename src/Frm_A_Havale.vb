' Edits one stock receipt or stock issue document, with the form's caption and rules chosen at
' load from the document type held in TableName and keyed by TableCode. Lines are kept in a
' per-form SQL work table created by SMA, filled from A_Faktor_DTL when an existing document is
' opened, and edited through Frm_A_F_Sabt, which receives the work table's name. S_Data writes the
' header and copies the work table into A_Faktor_DTL inside one transaction, then empties the work
' table. MDL_Ob_ENTM flips every editing control on each call, so load, new and save must call it
' in matched pairs to keep the form in the right state. The dialog result reports Yes only after a
' successful save.
Imports ESH.Public.ESH_Users_Class
Imports System.Data.SqlClient
Imports ESH.Public.User
Imports ESH.Error
Imports System.Windows.Forms.DialogResult
Imports ESH.Tools
Imports ESH.Public

Public Class Frm_A_Havale
    ''' <summary>
    ''' Besides naming the type, TableName is assigned to the enum Noe_Faktor at load, and SMA also
    ''' compares its numeric value with each row's ID_FF to pick the row to select.
    ''' </summary>
    Public TableName As String  'Nam Jadoul
    ''' <summary>
    ''' Zero means a new document, so S_Data inserts; any other value is the number part of an
    ''' existing document's key, which is used to load, update and delete its old lines.
    ''' </summary>
    Public TableCode As Long  'Code Havale_Kharid / Forosh Ki Khastim
    Public MainIsSelect As Boolean '---> Baraye On Kardan Form Bayad False Bashad
    Dim EditMode As Boolean = False
    Dim Find_Num As String 'Motaqayer Baraye Peida Kordan E Shomare Faktor
    Dim StrFind As String 'Baraye Find

    ''' <summary>
    ''' Name of the per-instance SQL work table holding the grid lines; it is empty until the first
    ''' SMA call creates the table.
    ''' </summary>
    Dim Name_TMP_Data As String
    Private Noe_Faktor As Mdls_Anbar.Zen_Noe_Faktor

    ''' <summary>
    ''' Result handed back when the form closes: No from load, set to Yes once any save succeeds, so
    ''' a later unsaved close still returns Yes.
    ''' </summary>
    Private Back_SMA As System.Windows.Forms.DialogResult

    Public isSelect As Boolean
    Public Code_F_B As Long
    Private BGN_User As ESH.Public.User.ZS_User_Levle

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Overrides whatever result the close set with Back_SMA, so the caller sees Yes only if a
        ' save succeeded while the form was open.
        Me.DialogResult = Me.Back_SMA
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Removes the work table through the Del_Filde command before leaving, so the per-instance
        ' table does not outlive the form.
        E_Data.Sql_Command(Me, "Del_Filde '" & Me.Name_TMP_Data & "'", True, "", Nothing)
        Me.DialogResult = Me.Back_SMA
    End Sub

    Public Sub New()
        InitializeComponent()
        Shobe_Load(Z_SH_Shobe)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Back_SMA = DialogResult.No

        ' Fills cmbUser with the access levels at or above the current user's level; index 0
        ' stands for the user's own level, as S_Data and L_Data use it.
        ESH_User.Mdl_Lelvel_Local(Me.cmbUser, False) 'Ghofl Kardan Be Package Kochek
        ' Editing buttons follow A_Is_Editble; the Sanad_Edit check below can hide Save again even
        ' when that flag allows editing.
        CmdSave.Visible = A_Is_Editble
        CmdNew.Visible = A_Is_Editble
        CmdSNew.Visible = A_Is_Editble
        CmdSEdit.Visible = A_Is_Editble

        If Not ESH_User.z_User.Sanad_Edit Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If
        ' The string in TableName converts to the enum here, so callers must pass the numeric type
        ' value as text.
        Noe_Faktor = Me.TableName

        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                Me.Text = "رسید انبار"
                Me.Z_Person.z_Caption = "تحویل دهنده"

            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                Me.Text = "حواله انبار"
                Me.Z_Person.z_Caption = "تحویل گیرنده"
        End Select

        ' Limits the person lookup to people who have the matching Code_H_F or Code_H_K value, the
        ' same column S_Data later reads into Code_H.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                Z_Person.Z_SQL = " AND Code_H_F IS Not Null"
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                Z_Person.Z_SQL = " AND Code_H_K IS Not Null"
        End Select

        ' An existing document builds the work table from its stored lines before its header is
        ' loaded; a new one gets the next free number and goes straight into new-entry mode.
        If Me.TableCode > 0 Then
            SMA()
            L_Data()
            Me.MDL_Ob_ENTM()
        Else
            Me.SMA()
            ' This number is replaced at once, because CmdNew_Click clears the fields and sets
            ' txtCode again from Mdl_AN_Max_Faktor_H.
            Me.txtCode.Text = Mdls_Anbar.Mdl_AN_Max_Faktor(Me, Noe_Faktor, 0)
            CmdNew_Click(CmdNew, Nothing)
        End If
    End Sub

#Region "Z_S"

    ''' <summary>
    ''' Runs when the person control loses focus or raises Z_KeyLost, so name and phone fields are
    ''' refilled each time a person is chosen.
    ''' </summary>
    Private Sub Z_Person_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_Person.LostFocus, Z_Person.Z_KeyLost
        Find_Sarfasl(sender)
    End Sub

#End Region

#Region "Find_Sarfasl"
    ''' <summary>
    ''' Sender must expose z_ID and Text; it is late bound, so any other control fails at run time
    ''' rather than at compile time.
    ''' </summary>
    Private Sub Find_Sarfasl(ByVal Sender)
        Dim SMS As String = ""
        Dim Name_SF As String = ""
        Dim Tel_SF As String = ""
        Dim Mobile_SF As String = ""
        Dim Code_SF_P As Long = 0

        ' Receipts and issues keep separate account links on the person row, so the column read
        ' depends on the document type.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                Code_SF_P = Val(E_Data.Find_Data(Me, "Select Code_SF_F From A_T_Person Where Code_AP =" & Val(Sender.z_ID)))
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                Code_SF_P = Val(E_Data.Find_Data(Me, "Select Code_SF_K From A_T_Person Where Code_AP =" & Val(Sender.z_ID)))
        End Select

        ' Nothing is overwritten when the person box is empty or the person has no linked account,
        ' so manual entries survive.
        If Sender.Text <> Nothing And Code_SF_P > 0 Then

            ' As used here, the first selected column becomes the return value and the rest fill
            ' the passed variables in order: the joined name parts go to SMS, Company_SF to
            ' Name_SF, then the phone and mobile.
            SMS = E_Data.Find_Dual_Data(Me, "Select SF_SMS_Name + ' ' + LName_SF + ' ' + Fame_SF , Company_SF,Tel_SF,Mobile_SF From H_Sarfasl Where Code_SF = " & Code_SF_P, _
                                               Name_SF, _
                                                Tel_SF, _
                                                Mobile_SF)

            ' A blank company name falls back to the text shown in the person control.
            If Name_SF <> Nothing Then
                Me.TxtName.Text = Name_SF
                Me.txtTavasot.Text = SMS
            Else
                Me.TxtName.Text = Sender.Text
                Me.txtTavasot.Text = SMS
            End If

            ' The mobile number is preferred; the fixed phone is used only when no mobile is
            ' stored.
            If Mobile_SF <> Nothing Then
                Me.txtTel.Text = Mobile_SF
            Else
                Me.txtTel.Text = Tel_SF
            End If
        End If
    End Sub
#End Region

#Region "TextBox_KeyPress"
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtSharh.KeyPress, cmbUser.KeyPress, txtTavasot.KeyPress, txtTel.KeyPress, TxtName.KeyPress, txtSN.KeyPress, Z_Person.Z_KeyLost, Z_Date1.Z_KeyLost

        Dim name1 As Object = sender.Name

        ' Numeric fields pass through Mdl_Num_Adad before the Enter check, so every key typed
        ' there is filtered, not only Enter.
        If (name1 = txtCode.Name) Or (name1 = txtSN.Name) Or (name1 = txtTel.Name) Then
            Mdl_Num_Adad(e, "")
        End If

        ' Only Enter moves focus; every other key is left to the control after the numeric filter
        ' above.
        If e.KeyChar <> ChrW(DirectCast(Keys.Enter, Keys)) Then
            Exit Sub
        End If

        ' Enter walks the fields in entry order: number, date, serial, person, then to the line
        ' buttons, with name, mediator, phone, level and description as a side chain.
        Select Case sender.Name
            Case txtCode.Name
                ' Focus stays on the number until it holds a positive value.
                If Val(txtCode.Text) > 0 Then
                    Z_Date1.Focus()
                End If
                Exit Sub
            Case Z_Date1.Name
                txtSN.Focus()
                Exit Sub

            Case txtSN.Name
                Z_Person.Focus()
                Exit Sub

            Case Z_Person.Name
                CmdSNew.Focus()

            Case TxtName.Name
                txtTavasot.Focus()
                Exit Sub

            Case txtTavasot.Name
                txtTel.Focus()
                Exit Sub

            Case txtTel.Name
                cmbUser.Focus()
                Exit Sub

            Case cmbUser.Name
                txtSharh.Focus()
                Exit Sub

            Case txtSharh.Name
                ' With lines present Enter leads to adding more lines; with none it leads to Save,
                ' whose own check then refuses an empty grid.
                If DGW.RowCount > 0 Then
                    CmdSNew.Focus()
                Else
                    CmdSave.Focus()
                End If

                Exit Sub
        End Select
    End Sub
#End Region

#Region "DGW_DoubleClick"
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        ' Double-clicking an empty grid does nothing, since the edit form needs the ID_FF of a
        ' current row.
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)

    End Sub
#End Region

#Region "DGW_KeyDown"
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub

        ' Marking the key handled keeps the grid from moving down a row on Enter, so the row that
        ' gets edited is the one the user was on.
        e.Handled = True

        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            CmdSNew_Click(CmdSNew, Nothing)
        End If
    End Sub
#End Region

#Region "CmdNew_Click"
    'Jadid
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' When the form is already in entry mode CmdNew is disabled, so this entry point adds a
        ' line instead of starting a new document.
        If Not ESH_User.Mdl_User_New() Then Exit Sub

        If Not CmdNew.Enabled Then
            CmdSNew_Click(CmdSNew, e)
            Exit Sub
        End If
        ' Flips the controls back into entry mode; Empty then resets TableCode to 0, so the next
        ' save inserts rather than updates.
        MDL_Ob_ENTM()
        Empty()
        If DGW.DataBindings.Count > 0 Then
            DGW.DataBindings.RemoveAt(0)
        End If
        txtCode.Text = Mdls_Anbar.Mdl_AN_Max_Faktor_H(Me, Noe_Faktor)

        ' The work table is reused for the new document, so its old lines are deleted rather than
        ' the table being recreated.
        If E_Data.Sql_Command(Me, "Delete From " & Me.Name_TMP_Data, True, "", Nothing) = False Then
            Exit Sub
        End If

        SMA()

        Focus_(Me.txtCode)

    End Sub
#End Region

#Region "Empty"
    'Khali Sazi
    Private Sub Empty()
        ' Clearing TableCode and TableName means the next S_Data inserts a new header and no row
        ' is preselected by SMA.
        Me.TableCode = 0
        Me.TableName = Nothing
        Me.txtCode.Clear()
        Me.txtSharh.Clear()
        Z_Date1.Text = MeDate
        ' Index 0 saves the document at the user's own level.
        Me.cmbUser.SelectedIndex = 0
        Me.Z_Person.Clear()
        Me.txtSN.Clear()
        Me.TxtName.Clear()
        Me.txtTavasot.Clear()
        Me.txtTel.Clear()
        If Me.DGW.DataBindings.Count > 0 Then
            Me.DGW.DataBindings.RemoveAt(0)
        End If
        ' ID_FF is an identity starting at 1, so the filter -1 returns no rows and only gives the
        ' grid its columns.
        Dim SQL1 As String = "Select ROW_NUMBER() OVER(ORDER BY ID_FF) as 'radif',Code_AN,FK.Code_K,Name_K,FK.Sharh_K,FK.Num_F ,A_Vahed.Name_VH,FK.Zarib,FK.ID_FF from " & Me.Name_TMP_Data & " FK Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K Inner Join A_Vahed On FK.Code_VH = A_Vahed.Code_VH Where FK.ID_FF = -1"
        If E_Data.SMA(Me, Me.DGW, SQL1, -1, -1) = False Then
            Exit Sub
        End If

    End Sub
#End Region

#Region "CmdSDelete_Click"
    'ye Mored Az Factor Ra Hzf Kardan
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        ' Called from the context menu as well, so the hidden-button and empty-grid checks are
        ' repeated here.
        If sender.Visible = False Then Exit Sub
        If Me.DGW.RowCount = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Delete() Then Exit Sub

        ' The line is found by ID_FF in the last, hidden cell, and the prompt quotes the goods
        ' name from cell 3; after a confirmed delete the grid is rebuilt from the work table.
        If E_Data.MsgBox_Delete(Me, Me.Name_TMP_Data, "ID_FF", Me.DGW.CurrentRow.Cells(Me.DGW.CurrentRow.Cells.Count - 1).Value, "", " آيا مايل به حذف " & vbNewLine & "'" & Me.DGW.CurrentRow.Cells(3).Value & "'" & vbNewLine & " هستيد؟", True, False) = True Then

            Me.SMA()


        End If

    End Sub
#End Region

#Region "CmdSEdit_Click"
    'Verayesh Record
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        ' Opens the line form on the current row's ID_FF in the work table; the line form gets
        ' this form as Meform, so it can reach this form's members such as SMA.
        If sender.Visible = False Then Exit Sub
        If Me.DGW.RowCount = 0 Then Exit Sub

        If Not ESH_User.Mdl_User_Edit() Then Exit Sub

        Dim frm As Object
        ' The form is held as Object, so the property assignments below are late bound and their
        ' names are checked only at run time.
        frm = New Frm_A_F_Sabt(Me.Z_Person.z_ID, False, 1)
        frm.N_F = Noe_Faktor
        frm.Meform = Me
        frm.TableCode = Me.DGW.CurrentRow.Cells(Me.DGW.CurrentRow.Cells.Count - 1).Value
        frm.TableName = Me.Name_TMP_Data
        frm.cCode_F = Val(Me.txtCode.Text)
        frm.cDate_F = Me.Z_Date1.Text
        frm.Code_F_B = Code_F_B
        frm.ShowDialog(Me)

    End Sub
#End Region

#Region "CmdSNew_Click"
    'Kala Jadid Be Havale Ezafe Kardan
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        ' Same setup as editing but with no row key, so the line form adds a new row to the work
        ' table.
        If sender.Visible = False Then Exit Sub

        If Not ESH_User.Mdl_User_New() Then Exit Sub
        Me.CmdSNew.Focus()
        Dim frm As Object = New Frm_A_F_Sabt(Me.Z_Person.z_ID, False, 1)
        frm.N_F = Noe_Faktor
        frm.cCode_F = Val(Me.txtCode.Text)
        frm.cDate_F = Me.Z_Date1.Text
        frm.Code_F_B = Code_F_B
        frm.TableCode = Nothing
        frm.TableName = Me.Name_TMP_Data
        frm.Meform = Me
        frm.ShowDialog(Me)

    End Sub
#End Region

#Region "Save_Data"
    'Zakhire Etelaat Haval
    Dim xSave_Print As Boolean

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Cleared on every save attempt and set only after S_Data succeeds; cmdPrint_Click reads
        ' it to decide whether to print.
        xSave_Print = False

        ' Other handlers call this method directly, so the button's visibility and enabled state
        ' are checked again here.
        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then Exit Sub
        If Me.DGW.RowCount = 0 Then Exit Sub
        If Me.txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If Me.Z_Person.Text = Nothing Then
            E_Error.EmptyError(Me.Z_Person, Me.Z_Person.z_Caption, "")
            Exit Sub
        End If

        ' The date must pass Mdls_Sanad.Mdl_Sanad_Date before anything is written.
        If Mdls_Sanad.Mdl_Sanad_Date(Z_Date1.Text) = False Then Exit Sub

        If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
        If Me.DGW.RowCount = 0 Then Exit Sub
        If S_Data() Then

            xSave_Print = True

            ESH_Public.User_Log(ZS_User_Log.zu_Save, Me.txtCode.Text, Me.Text & Me.txtSharh.Text)
            Back_SMA = Yes

            Me.MDL_Ob_ENTM()
            ' A save from the Save button clears the form at once; a save started by Print keeps
            ' txtCode so the printed document can be found, and Print clears afterwards.
            If sender.name = CmdSave.Name Then
                Me.Empty()
                CmdNew.Focus()
            End If
        End If
    End Sub
#End Region

#Region "MDL_Ob_ENTM"
    Public Sub MDL_Ob_ENTM()
        ' Every line here inverts the current state rather than setting a fixed one, so a missed
        ' or extra call leaves entry and view controls reversed; Print always follows Save.
        CmdSave.Enabled = IIf(CmdSave.Enabled = True, False, True)
        cmdPrint.Enabled = CmdSave.Enabled

        CmdSNew.Enabled = IIf(CmdSNew.Enabled = True, False, True)
        CmdSEdit.Enabled = IIf(CmdSEdit.Enabled = True, False, True)
        CmdSDelete.Enabled = IIf(CmdSDelete.Enabled = True, False, True)

        txtCode.Enabled = IIf(txtCode.Enabled = True, False, True)

        txtSharh.Enabled = IIf(txtSharh.Enabled = True, False, True)

        Z_Date1.Enabled = IIf(Z_Date1.Enabled = True, False, True)

        cmbUser.Enabled = IIf(cmbUser.Enabled = True, False, True)

        DGW.Enabled = IIf(DGW.Enabled = True, False, True)
        txtSN.Enabled = IIf(txtSN.Enabled, False, True)
        CmdNew.Enabled = IIf(CmdNew.Enabled = True, False, True)
        Z_Person.Enabled = IIf(Z_Person.Enabled = True, False, True)
        TxtName.Enabled = IIf(TxtName.Enabled = True, False, True)
        txtTavasot.Enabled = IIf(txtTavasot.Enabled = True, False, True)
        txtTel.Enabled = IIf(txtTel.Enabled = True, False, True)
    End Sub
#End Region

#Region "SMA"
    'Setup DataGrid
    Public Sub SMA()
        ' The work table is created only on the first call for this form; later calls just rebuild
        ' the grid from it.
        Dim SQL1 As String = ""
        Dim RowSelected As Long = 0

        If Me.Name_TMP_Data = Nothing Then

            Me.Name_TMP_Data = Mdl_TMP_Name(Me.Name, True)
            ' ID_FF is an identity that gives each line a stable key for edit, delete and
            ' ordering; the other columns match what S_Data copies into A_Faktor_DTL.
            Dim SQLTMP As String = "CREATE TABLE  " & Me.Name_TMP_Data & " (ID_FF int IDENTITY(1,1) NOT NULL,Code_AN Int Not Null,Code_K int NOT NULL,Sharh_K varchar(50) COLLATE Arabic_CI_AS NOT NULL,Code_VH smallint NOT NULL,Num_F Money NOT NULL,Zarib real NOT NULL ,Price money NOT NULL,Takhfif Money Not Null,Takhfif_P Money Not Null, Price_M Money Not Null, ID_FF_B Int Null,Fild1 varchar(20) COLLATE Arabic_CI_AS ,Fild2 varchar(20) COLLATE Arabic_CI_AS ) ON [PRIMARY]"
            If Not E_Data.Sql_Command(Me, SQLTMP, True, "", Nothing) Then Exit Sub

            If Me.TableCode > 0 Then
                ' The document key is the type value followed by the number as text, so the
                ' existing lines are found by that joined Code_HF.
                If Not E_Data.Sql_Command(Me, "INSERT INTO " & Me.Name_TMP_Data & "(Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2) Select Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2 From A_Faktor_DTL FD inner Join A_Faktor F On F.Code_F = FD.Code_F Where Code_HF =" & Noe_Faktor & Me.TableCode & " Order By ID_FF", True, "", Nothing) Then Exit Sub
            End If
        End If

        ' The current row index is kept so the same row can be reselected after the grid is
        ' rebuilt.
        If DGW.RowCount > 0 Then
            RowSelected = Me.DGW.CurrentRow.Index
        End If
        SQL1 = "Select ROW_NUMBER() OVER(ORDER BY ID_FF) as 'radif',Code_AN,FK.Code_K,Name_K,FK.Sharh_K,FK.Num_F ,A_Vahed.Name_VH,FK.Zarib,FK.ID_FF from " & Me.Name_TMP_Data & " FK Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K Inner Join A_Vahed On FK.Code_VH = A_Vahed.Code_VH Order By ID_FF"
        If E_Data.SMA(Me, Me.DGW, SQL1, -1, -1) = False Then

            Exit Sub
        End If
        ' Widths are fractions of the grid width adding up to 0.95; column 8 holds ID_FF and is
        ' hidden but still read by edit, delete and reselection.
        With DGW

            'Gozashtan Arz Sotonha
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.1
            .Columns(2).Width = .Width * 0.07
            .Columns(3).Width = .Width * 0.28
            .Columns(4).Width = .Width * 0.2
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Width = .Width * 0.1
            .Columns(7).Width = .Width * 0.05
            .Columns(8).Visible = False

            'Setup Hedaer
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "انبار"
            .Columns(2).HeaderText = "كد كالا"
            .Columns(3).HeaderText = "نام كالا"
            .Columns(4).HeaderText = "شرح كالا"
            .Columns(5).HeaderText = "تعداد"
            .Columns(6).HeaderText = "واحد كالا"
            .Columns(7).HeaderText = "ضریب"
            .Columns(8).HeaderText = "ID_FF"

        End With

        DGW.Focus()
        ' A row whose ID_FF equals the numeric TableName becomes the selection, and TableName is
        ' cleared so the match applies once; with TableName empty Val gives 0, which no identity
        ' value matches.
        If (DGW.Rows.Count > 0) Then
            DGW.Rows(0).Selected = True

            For i As Integer = 0 To DGW.RowCount - 1
                If Val(Me.TableName) = DGW.Rows(i).Cells(8).Value Then
                    RowSelected = i
                    Me.TableName = Nothing
                End If
            Next i
        End If

        ' Quantities show up to four decimals with no trailing zeros, so 2.5000 displays as 2.5
        ' and 3 as 3.
        DGW.Columns(5).DefaultCellStyle.Format = "############0.####"
        ' Row 0 is already selected above, so only a later remembered row needs selecting again.
        If (DGW.RowCount > RowSelected) And (RowSelected > 0) Then
            DGW.Rows(RowSelected).Selected = True
        End If
    End Sub
#End Region

#Region "L_Data"
    'Load Etelaat
    Public Sub L_Data()
        ' Any run-time error in loading, such as a null in a converted field, jumps to L0 and is
        ' reported instead of being thrown.
        On Error GoTo L0

        Dim ds As New DataSet
        Dim DT As System.Data.DataTable
        If E_Data.Open_Data(Me, ds, "Select * from A_Faktor Where Code_HF =" & Noe_Faktor & Me.TableCode, Nothing, "DB") = False Then
            Exit Sub
        End If
        DT = ds.Tables("DB")
        If DT.Rows.Count = 0 Then Exit Sub

        ' Code_HF holds the type prefix joined to the number; Mid from position 3 drops the first
        ' two characters, so a stored 2145 shows 45.
        Me.txtCode.Text = Mid(DT.Rows(0)("Code_HF").ToString, 3)
        Me.Z_Date1.Text = DT.Rows(0)("Date_F").ToString
        Me.txtSharh.Text = DT.Rows(0)("Sharh_F").ToString
        Me.txtSN.Text = DT.Rows(0)("SN_F").ToString
        Me.Z_Person.z_ID = DT.Rows(0)("Code_AP")
        Me.TxtName.Text = DT.Rows(0)("Name_F").ToString
        Me.txtTavasot.Text = DT.Rows(0)("Tavasot").ToString
        Me.txtTel.Text = DT.Rows(0)("Tel").ToString

        ' Level_U was saved as the user's level plus the combo index; with user level 3 a stored 5
        ' gives index 2, while a level below the user's own leaves no selection.
        If DT.Rows(0)("Level_U") < ESH_User.z_User.Level_User Then
            Me.cmbUser.SelectedIndex = -1
        Else
            Me.cmbUser.SelectedIndex = DT.Rows(0)("Level_U") - ESH_User.z_User.Level_User
        End If

        User_Info1.Z_Load(DT.Rows(0)("Code_User"))

        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(DT.Rows(0)("Code_Shobe"))



        ' A document whose stored type differs from this form's type is shown with its editing and
        ' print buttons hidden.
        If Noe_Faktor <> DT.Rows(0)("Noe_F") Then
            CmdSave.Visible = False
            cmdPrint.Visible = False
            CmdNew.Visible = False
            CmdSDelete.Visible = False
            CmdSNew.Visible = False
        End If

        DT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
#End Region

#Region "S_Data"
    'Save Etelaat
    Public Function S_Data() As Boolean
        ' Returns True only when the header and all lines are written and committed; every early
        ' exit returns False and leaves the work table as it was.
        Dim Code_SF_P As Long = 0

        ' The number is checked for clashes only for a new document or when the number was
        ' changed; keeping an existing number needs no check.
        If Me.TableCode = 0 Or Me.TableCode <> Val(Me.txtCode.Text) Then

            If E_Data.Find_Data(Me, "Select Code_F From A_Faktor Where Code_HF =" & Noe_Faktor & Val(txtCode.Text)) <> Nothing Then
                E_Error.MDL_MsgBox("اين شماره فاکتور موجود مي باشد، لطفا شماره فاکتور ديگر وارد كنيد")
                ' A new free number is proposed and focus returns to it, so the next Save tries
                ' that number.
                txtCode.Text = Mdl_AN_Max_Faktor_H(Me, Noe_Faktor)
                Focus_(txtCode)
                Return False
            End If
        End If

        Dim S_HF As String = ""
        Dim S_Sarfasl As String = ""

        Dim S_Prataml As String = ""
        Dim S_DTLDL As String = ""
        Dim S_DTL As String = ""
        Dim S_DTLSpc As String = ""
        Dim Noe_FF As Integer = 0

        ' Noe_FF records the direction on every detail line: 1 for a receipt, -1 for an issue.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                Noe_FF = 1

            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                Noe_FF = -1
        End Select


        ' Only issues check stock, one line at a time, passing that line's base quantity and the
        ' other lines of the same goods and warehouse to Mdl_A_Mojodi.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                Dim num As Double
                For i As Integer = 0 To DGW.RowCount - 1
                    ' Quantities are converted to base units by multiplying the count in cell 5 by
                    ' the factor in cell 7, for example 2 × 12 = 24.
                    num = CDbl(DGW.Rows(i).Cells(5).Value) * CDbl(DGW.Rows(i).Cells(7).Value)
                    ' The other lines of the same goods and warehouse, in base units.
                    Dim Num_Other As Double = 0
                    ' Lines match when goods code (cell 2) and warehouse (cell 1) are equal; with
                    ' lines of 2 × 12 and 1 × 1 for the same item, the first is checked with 24
                    ' and 1 as the other amount.
                    For j As Integer = 0 To DGW.RowCount - 1
                        If j <> i AndAlso Val(DGW.Rows(j).Cells(2).Value) = Val(DGW.Rows(i).Cells(2).Value) AndAlso Val(DGW.Rows(j).Cells(1).Value) = Val(DGW.Rows(i).Cells(1).Value) Then
                            Num_Other += CDbl(DGW.Rows(j).Cells(5).Value) * CDbl(DGW.Rows(j).Cells(7).Value)
                        End If
                    Next
                    ' A failed stock check ends the function with its default False, so nothing is
                    ' written.
                    If Not Mdl_A_Mojodi(Me, num, Num_Other, DGW.Rows(i).Cells(2).Value, DGW.Rows(i).Cells(1).Value, 0, Z_Date1.Text, False) Then Exit Function

                Next
        End Select

        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                ' The person's Code_H_F or Code_H_K becomes the header's Code_H and the linked
                ' account fills Code_SF_P, stored as null when absent.
                S_Sarfasl = E_Data.Find_Dual_Data(Me, "Select Code_H_F,Code_SF_F From A_T_Person Where Code_AP =" & Val(Me.Z_Person.z_ID), Code_SF_P)

            Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                S_Sarfasl = E_Data.Find_Dual_Data(Me, "Select Code_H_K,Code_SF_K From A_T_Person Where Code_AP =" & Val(Me.Z_Person.z_ID), Code_SF_P)

        End Select

        ' An insert sets Code_F and Code_HF to the same joined key; price, discount and tax fields
        ' are stored as 0.
        If Me.TableCode = 0 Then
            S_HF = "INSERT INTO A_Faktor (Code_F,Code_HF,Date_F,Code_AP,Code_H,Code_SF,Code_Pr,Code_Hz,Takhfif_F,Sharh_F,SN_F,Name_F,Tavasot,Tel,Code_User,BGN,Noe_F,Level_U,ID_Sys,Price_Kol,Code_F_B,IS_MAL,Price_Mal, Price_Avarez,Code_Shobe) "
            S_HF = S_HF & " VALUES( "
            S_HF = S_HF & "  " & Noe_Faktor & Val(Me.txtCode.Text) & " "
            S_HF = S_HF & ", " & Noe_Faktor & Val(Me.txtCode.Text) & " "
            S_HF = S_HF & ",'" & Sql_Text(Me.Z_Date1.Text) & "' "
            S_HF = S_HF & "," & Me.Z_Person.z_ID
            S_HF = S_HF & ",'" & S_Sarfasl & "'"
            S_HF = S_HF & ", " & ESH_Public.Null_Save(Code_SF_P) & " "
            S_HF = S_HF & ", Null "
            S_HF = S_HF & ", Null "
            S_HF = S_HF & ", 0 "
            S_HF = S_HF & ",'" & Sql_Text(Me.txtSharh.Text) & "' "
            S_HF = S_HF & ",'" & Sql_Text(Me.txtSN.Text) & "' "
            S_HF = S_HF & ",'" & Sql_Text(Me.TxtName.Text) & "' "
            S_HF = S_HF & ",'" & Sql_Text(Me.txtTavasot.Text) & "' "
            S_HF = S_HF & ",'" & Sql_Text(Me.txtTel.Text) & "' "
            S_HF = S_HF & ", " & ESH_User.z_User.Code_User & " "
            S_HF = S_HF & ", 0"
            S_HF = S_HF & ", " & Noe_Faktor & " "
            ' The stored level is the user's level plus the combo index, the value that L_Data
            ' turns back into an index.
            S_HF = S_HF & ", " & ESH_User.z_User.Level_User + Me.cmbUser.SelectedIndex & " "
            S_HF = S_HF & ", " & ID_SYS & " "
            S_HF = S_HF & ", 0"

            S_HF = S_HF & ", " & ESH_Public.Null_Save(Code_F_B)
            S_HF = S_HF & ", 0"
            S_HF = S_HF & ", 0"
            S_HF = S_HF & ", 0"

            S_HF = S_HF & "," & Z_SH_Shobe.Null_String
            S_HF = S_HF & ")"
        Else

            S_HF = "Update A_Faktor Set "
            S_HF = S_HF & "  Code_F = " & Noe_Faktor & Val(Me.txtCode.Text) & " "
            S_HF = S_HF & ", Code_HF = " & Noe_Faktor & Val(Me.txtCode.Text) & " "
            S_HF = S_HF & ", Date_F ='" & Sql_Text(Me.Z_Date1.Text) & "' "
            S_HF = S_HF & ", SN_F  ='" & Sql_Text(Me.txtSN.Text) & "' "

            S_HF = S_HF & ", Code_AP = " & Me.Z_Person.z_ID
            S_HF = S_HF & ", Code_H  ='" & S_Sarfasl & "' "
            S_HF = S_HF & ", Code_SF = " & ESH_Public.Null_Save(Code_SF_P) & " "
            S_HF = S_HF & ", Code_Pr = Null "
            S_HF = S_HF & ", Code_Hz = Null "
            S_HF = S_HF & ", Takhfif_F = 0"
            S_HF = S_HF & ", Sharh_F   ='" & Sql_Text(Me.txtSharh.Text) & "' "
            S_HF = S_HF & ", Name_F    ='" & Sql_Text(Me.TxtName.Text) & "' "
            S_HF = S_HF & ", Tavasot   ='" & Sql_Text(Me.txtTavasot.Text) & "' "
            S_HF = S_HF & ", Tel       ='" & Sql_Text(Me.txtTel.Text) & "' "
            S_HF = S_HF & ", Code_User= " & ESH_User.z_User.Code_User & " "
            S_HF = S_HF & ", BGN= 1"
            S_HF = S_HF & ", Noe_F= " & Noe_Faktor & " "
            ' With no level selected the column is assigned to itself, so a level below the user's
            ' own survives the update.
            S_HF = S_HF & ", Level_U= " & IIf(Me.cmbUser.SelectedIndex < 0, "Level_U", ESH_User.z_User.Level_User + Me.cmbUser.SelectedIndex) & " "
            S_HF = S_HF & ", ID_SYS= " & ID_SYS & " "
            S_HF = S_HF & ", Price_Kol= 0"

            S_HF = S_HF & ", Code_F_B = " & ESH_Public.Null_Save(Code_F_B)
            S_HF = S_HF & ", IS_MAL = 0"
            S_HF = S_HF & ", Price_MAL= 0"
            S_HF = S_HF & ", Price_Avarez= 0"
            S_HF = S_HF & ",Code_Shobe = " & Z_SH_Shobe.Null_String

            ' The row is found by the old key while Code_F and Code_HF take the new number, so a
            ' renumbered document keeps a single header row.
            S_HF = S_HF & " Where Code_F = " & Noe_Faktor & Me.TableCode
        End If

        ' Old lines are deleted by the old key; for a new document TableCode is 0, so the key ends
        ' in 0.
        S_DTLDL = "Delete From A_Faktor_DTL Where Code_F=" & Noe_Faktor & Me.TableCode

        ' Every work-table line is copied under the new key with prices zeroed and the direction
        ' in Noe_FF; ID_FF itself is not copied.
        S_DTL = "INSERT INTO A_Faktor_DTL (Code_F,Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,Noe_FF,ID_FF_B,Fild1,Fild2) Select " & Noe_Faktor & Val(Me.txtCode.Text) & ",Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,0,0,0,0," & Noe_FF & ",ID_FF_B,Fild1,Fild2 From " & Me.Name_TMP_Data

        If E_Data.Begin_Transaction("FK" & ID_SYS_TMP) Then
            ' Delete, header and insert run as one batch in the named transaction; S_Prataml and
            ' S_DTLSpc are empty here and add only blank lines.
            If E_Data.Sql_Command(Me, S_DTLDL & vbNewLine & S_HF & vbNewLine & S_DTL & vbNewLine & S_Prataml & vbNewLine & S_DTLSpc, True, "", Nothing) Then
                ' The work table is emptied before commit; if either command fails, the
                ' transaction is rolled back and False is returned.
                If E_Data.Sql_Command(Me, "Delete From " & Me.Name_TMP_Data, True, "", Nothing) Then

                    E_Data.Commit_Transaction("FK" & ID_SYS_TMP)

                    Back_SMA = DialogResult.Yes
                    Return True
                End If
            End If
            E_Data.RollBack_Transaction(Me, "FK" & ID_SYS_TMP)
        End If

        Return False

    End Function

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a quoted SQL literal, so O'Neil is sent as
    ''' O''Neil.
    ''' </summary>
    Private Function Sql_Text(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
#End Region

#Region "TMI_New_Click"
    ''' <summary>
    ''' Context menu items reuse the line buttons' handlers, so those handlers' visibility and
    ''' permission checks also apply here.
    ''' </summary>
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click, TMI_RPT_Kartex.Click
        Select Case sender.name
            Case TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                CmdSDelete_Click(CmdSDelete, e)
            Case TMI_RPT_Kartex.Name
                If Me.DGW.RowCount > 0 Then
                    ' The stock card is opened for the current row's goods code (cell 2) and
                    ' warehouse (cell 1) up to the document date.
                    Mdls_Anbar.Mdl_A_G_Kardex(Me, Zen_Noe_Prv.zn_A_Kardex, Val(Me.DGW.CurrentRow.Cells(2).Value), Val(Me.DGW.CurrentRow.Cells(1).Value), Me.Z_Date1.Text, "", 0, 0)
                End If
        End Select
    End Sub
#End Region

#Region "cmdPrint_Click"
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        xSave_Print = False
        ' Printing always saves first; sender is the Print button, so the save does not clear the
        ' form and the number stays available.
        CmdSave_Click(sender, e)

        If xSave_Print Then
            Dim Code_V As Long = CLng(Val(Me.txtCode.Text))

            Select Case Noe_Faktor
                Case Mdls_Anbar.Zen_Noe_Faktor.H_Kharid
                    ' The document is printed by the same joined key of type value and number that
                    ' S_Data saved.
                    Mdls_Anbar.MDL_A_Print_Faktor(Me, Noe_Faktor, Noe_Faktor & Val(Code_V), "رسید انبار", 0, Nothing)

                Case Mdls_Anbar.Zen_Noe_Faktor.H_Forosh
                    Mdls_Anbar.MDL_A_Print_Faktor(Me, Noe_Faktor, Noe_Faktor & Val(Code_V), "حواله انبار", 0, Nothing)
            End Select

            ' The form is cleared only after a successful save and print; a failed save leaves
            ' everything on screen.
            Empty()
            CmdNew.Focus()
        End If
    End Sub
#End Region

End Class
