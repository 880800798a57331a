' Creates or edits a row of K_Variz together with the K_Sanad header it points to and that
' header's K_SSanad lines. On load, SMA creates a per-form temporary table, fills it with the
' linked document's non-master lines when editing, and hands it to Z_Multi1; L_data then fills the
' controls from the K_Variz row. BED_BES compares the entered price with Z_Multi1.Mandeh, and
' CmdSave_Click refuses to save until the difference is zero. S_Data builds six SQL statements and
' passes them, in a fixed order, to K_Sanad_Save_Trans. Code_KS is shared state: SMA sets it for
' edits, S_Data sets it for new records, and S_Data resets it to 0 after a successful save.
Imports System.Data.DataRow
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.Public.User


Public Class Frm_K_Variz
#Region " Varibales "
    ''' <summary>
    ''' Code_VR of the record being edited; a value above 0 makes Frm_Load load that record, and
    ''' S_Data leaves this value out of its duplicate-number check.
    ''' </summary>
    Public TableCode As Int64
    Public TableName As String
    '----------------------------
    Dim EditMode As Boolean = False
    '-----------------------------
    Dim Code_KS As Long
    ''' <summary>
    ''' Used only by SMA to run the CREATE TABLE statement, and disposed in CmdExit_Click.
    ''' </summary>
    Dim DB_Adp As New SqlDataAdapter
    Dim DB_Data As New DataSet


#End Region

#Region " Form Event "
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' The Del_Filde call gets the temporary table name and runs only on this button; closing the
    ''' form any other way goes through FrmClosing alone.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        E_Data.Sql_Command(Me, "Del_Filde '" & Z_Multi1.z_Filde_Name & "'", True, "", Nothing)
        DB_Data.Dispose()
        DB_Adp.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Hiding the button is enough to block saving, because CmdSave_Click exits whenever the
        ' button is hidden or disabled.
        If RALVELIN_User.z_User.Sanad_Edit = False Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
        End If
        Me.ComB_Noe.SelectedIndex = 0
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)

    End Sub

    ''' <summary>
    ''' SMA runs first in both branches so the temporary table exists before L_data loads the record
    ''' and BED_BES reads Z_Multi1.Mandeh.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mdls_Khazaneh.MDL_K_Load_Sharhs(Me, txt_Babat)
        If TableCode > 0 Then
            SMA()
            L_data()
        Else
            SMA()
            Z_Date2.Text = MeDate
            ' New records get their proposed number from Max_Data on K_Variz.Code_VR.
            txtCode.Text = E_Data.Max_Data(Me, "K_Variz", "Code_VR", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' For IS_Shobe on a new record, the number is fetched again at save time, so records saved
        ' since the form opened are taken into account.
        If IS_Shobe And TableCode = 0 Then
            txtCode.Text = E_Data.Max_Data(Me, "K_Variz", "Code_VR", 1)
        End If
        ' Checks run in order, and the first one that fails ends the save without writing
        ' anything.
        If Me.ComB_Noe.Check_Validate(Nothing) = False Then Exit Sub


        If Mdl_Sanad_Date(Me.Z_Date2.Text) = False Then Exit Sub

        If Val(txtCode.Text) = 0 Then
            E_Error.EmptyError(txtCode, Label2.Text, "")
            Exit Sub
        End If

        If Z_SH1.Text = Nothing Then
            E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption, "")
            Exit Sub
        End If

        If z_Price1.z_Price < 1 Then
            E_Error.EmptyError(z_Price1, Label6.Text, "")
            Exit Sub
        End If

        ' Example: with a price of 1,000,000 and Z_Multi1.Mandeh of 1,000,000, txtMande is 0 and
        ' the save goes ahead; with Mandeh at 900,000 it is 100,000 and the save stops.
        If txtMande.z_Price <> 0 Then
            E_Error.MDL_MsgBox("سند خزانه شما تراز نمي باشد", Noe_Msgbox.zs_Error, Me.Text)
            Z_Multi1.CmdSNew.Focus()
            Exit Sub
        End If
        If Me.Z_SH_Shobe.Check_Validate = False Then Exit Sub
        S_Data()
        txtCode.Focus()
    End Sub

#End Region

#Region " Defined Sub "
    ''' <summary>
    ''' Prepares the line grid: it builds the temporary table, loads any existing lines, clears the
    ''' totals, and refreshes Z_Multi1.
    ''' </summary>
    Sub SMA()
        Dim Filder_SQL As String = ""
        Dim Max_Bed As Int64
        '----------------------
        Z_Multi1.z_Filde_Name = Mdl_TMP_Name(Me.Name, True)
        ' The columns follow K_SSanad, plus ID_SSP for the source row's ID and RowNumber for
        ' display order; ID_KS is an identity column.
        Dim Sql_Str As String = "CREATE TABLE  " & Z_Multi1.z_Filde_Name & " (ID_KS bigint IDENTITY(1,1) NOT NULL,	Code_KS bigint NULL,	Code_H varchar(20) NOT NULL,	Code_SF bigint NULL,	Sharh varchar(130) COLLATE Arabic_CI_AS NULL ,	Bed bigint NOT NULL ,	Bes bigint NOT NULL ,	Code_Pr smallint NULL,	Code_Hz smallint NULL,	BGN tinyint NOT NULL ,	ID_Sys smallint NOT NULL, ID_SSP bigint NULL,	RowNumber smallint NOT NULL) "
        ' If the table cannot be created, nothing else in SMA runs, so Z_Multi1 is never
        ' refreshed.
        If E_Data.Open_Data(Me, DB_Data, Sql_Str, DB_Adp, "DB") = False Then Exit Sub

        If Me.TableCode > 0 Then
            Code_KS = E_Data.Find_Data(Me, "Select Code_KS From K_Variz Where Code_VR = " & TableCode)
            If Code_KS > 0 Then
                ' Only lines with Is_Master = 0 are copied, because S_Data writes the master line
                ' again from the form fields on every save; RowNumber follows ID_KSS order.
                If E_Data.Sql_Command(Me, "INSERT INTO " & Z_Multi1.z_Filde_Name & " (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, ID_Sys,ID_SSp,RowNumber) Select Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN, " & ID_SYS & ",ID_KSS,ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' From K_SSanad Where Is_Master = 0 And Code_KS =" & Val(Code_KS) & " Order By ID_KSS", True, "", Nothing) = False Then Exit Sub

            End If
        End If

        TxtBed.Clear()
        TxtBes.Clear()
        txt_Erj.Clear()
        txt_Pey.Focus()
        txtMande.Clear()

        ' Z_Multi1.SMA runs after the copy so it sees the loaded lines.
        Z_Multi1.SMA()

        ' Mdl_Sanad_Auto_Edit is consulted only when a linked document exists, and a True result
        ' disables saving.
        If Code_KS > 0 Then If Mdl_Sanad_Auto_Edit(Me, "Code_KS", Max_Bed) Then Me.CmdSave.Enabled = False

    End Sub

    Private Sub z_Price1_Z_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TxtBed.Z_Change, z_Price1.Z_Change, Z_Multi1.z_Changhe
        BED_BES()
    End Sub

    ''' <summary>
    ''' Example: with a price of 500 and Mandeh of 300, txtMande shows 200 in TxtBed's colour; a
    ''' difference of zero or less takes TxtBes's colour.
    ''' </summary>
    Private Sub BED_BES()
        TxtBes.z_Price = Z_Multi1.Mandeh
        TxtBed.z_Price = z_Price1.z_Price
        txtMande.z_Price = Math.Abs(TxtBed.z_Price - TxtBes.z_Price)
        If TxtBed.z_Price - TxtBes.z_Price > 0 Then
            txtMande.ForeColor = TxtBed.ForeColor
        Else
            txtMande.ForeColor = TxtBes.ForeColor
        End If
    End Sub

    Private Sub txt_Babat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Babat.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.text <> "" Then ComB_Noe.Focus()
        End If
    End Sub

    ''' <summary>
    ''' txtCode keystrokes are filtered through MDL_Num_Adad; Enter then moves focus along a fixed
    ''' field order, but only once the required field has a value.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.Z_Keylost, Z_Date2.Z_KeyLost, z_Price1.Z_KeyLost, Z_SH1.Z_KeyLost, txt_Pey.Z_Keylost, txt_Erj.Z_Keylost, txt_Erj.Z_Keylost, z_Hazineh.Z_KeyLost, Z_Project.Z_KeyLost, ComB_Noe.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                MDL_Num_Adad(e, "")
        End Select
        If Not e.KeyChar = Chr(13) Then Exit Sub
        '-------------------
        Select Case sender.Name
            Case txtCode.Name
                Z_Date2.Focus()
            Case Z_Date2.Name
                z_Price1.Focus()
            Case z_Price1.Name
                If z_Price1.z_Price > 0 Then Z_SH1.Focus()
            Case Z_SH1.Name
                If Z_SH1.Text <> "" Then txt_Babat.Focus()
            Case txt_Babat.Name
                If txt_Babat.Text = "" Then Exit Sub
                ComB_Noe.Focus()
            Case ComB_Noe.Name
                txt_Pey.Focus()
            Case txt_Pey.Name
                txt_Erj.Focus()
            Case txt_Erj.Name
                ' The project and cost fields get focus only when MDL_IS_Project or MDL_IS_Hazineh
                ' allow them; otherwise focus goes straight to the grid's new-line button.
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

    Sub L_data()
        On Error GoTo Error_

        ' This local DataSet hides the form-level DB_Data, which stays dedicated to the temporary
        ' table.
        Dim DB_Data As New DataSet
        If E_Data.Open_Data(Me, DB_Data, "Select * from K_Variz Where Code_VR = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim DB_Table As DataTable = DB_Data.Tables("DB")
        If DB_Table.Rows.Count = 0 Then
            Exit Sub
        End If

        EditMode = True

        ' Column 0 of K_Variz is read as the record code.
        txtCode.Text = DB_Table.Rows(0)(0).ToString()
        Me.Z_Date2.Text = DB_Table.Rows(0)("Date_VR").ToString()
        z_Price1.z_Price = DB_Table.Rows(0)("Price").ToString
        Z_SH1.z_ID = DB_Table.Rows(0)("Code_HB").ToString

        txt_Babat.Text = DB_Table.Rows(0)("Babat").ToString

        ' Nullable columns pass through Null_Load before reaching the controls.
        Z_Project.z_ID = RALVELIN_Public.Null_Load((DB_Table.Rows(0)("Code_Pr")))
        z_Hazineh.z_ID = RALVELIN_Public.Null_Load((DB_Table.Rows(0)("Code_Hz")))

        txt_Pey.Text = RALVELIN_Public.Null_Load(DB_Table.Rows(0)("Peyghiry"))
        txt_Erj.Text = RALVELIN_Public.Null_Load(DB_Table.Rows(0)("Erja"))
        ' Noe_V holds the combo index, the same value S_Data writes from SelectedIndex.
        Me.ComB_Noe.SelectedIndex = DB_Table.Rows(0)("Noe_V")
        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(DB_Table.Rows(0)("Code_Shobe"))
        '----------------------
        DB_Table = Nothing
        ' BED_BES runs again now that the price is loaded, so the balance shown matches the stored
        ' record.
        BED_BES()

        Exit Sub
Error_:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo Error_

        Dim Sql_H, Sql_K, Sql_Kss, Sql_Ksd, Sql_Ksm, Sql_Kst As String
        Dim Sharh_KS, Code_H As String
        Dim Code_SF As Long = 0

        ' Own record is excluded; for a new record TableCode is 0, so every existing code counts
        ' as a duplicate.
        If E_Data.Find_Data(Me, "Select Code_VR From K_Variz Where Code_VR = " & Val(txtCode.Text) & " And Code_VR <> " & Val(TableCode)) <> Nothing Then
            E_Error.MDL_MsgBox("شماره فيش واريزي شما تكراري است", Noe_Msgbox.zs_Information, Me.Text)
            txtCode.Focus()
            Exit Function
        End If


        ' Looks up the account codes of the selected bank row; Code_SF, starting at 0, is passed
        ' for the second column.
        Code_H = E_Data.Find_Dual_Data(Me, "SELECT Code_H_MJ, Code_SF_MJ FROM K_HBank Where Code_HB =" & Val(Z_SH1.z_ID), Code_SF, Nothing, Nothing, Nothing, Nothing, Nothing)

        ' The description template comes from K_Setting; each placeholder is replaced by a form
        ' value, so "@CODE@" becomes 125 when txtCode holds 125.
        Sharh_KS = E_Data.Find_Data(Me, "Select Sharh_VR_Fish From K_Setting")
        Dim Bed, Bes As Double
        Bed = z_Price1.z_Price
        Bes = 0


        '------------
        Sharh_KS = Replace(Sharh_KS, _
                      "@CODE@", txtCode.Text)
        Sharh_KS = Replace(Sharh_KS, "@BABAT@", txt_Babat.Text)
        Sharh_KS = Replace(Sharh_KS, "@DATE_S@", Z_Date2.Text)
        Sharh_KS = Replace(Sharh_KS, "@BANK@", Z_SH1.Text)
        ' Erja and Peyghiry go through Val, so text that is not a number is written as 0, both in
        ' the description and in the K_Variz row.
        Sharh_KS = Replace(Sharh_KS, "@ERJA@", Val(txt_Erj.Text))
        Sharh_KS = Replace(Sharh_KS, "@PEYGHIRY@", Val(txt_Pey.Text))
        Sharh_KS = Sharh_KS & " "
        If EditMode = True Then
            'ud_K_Sanad
            Sql_K = "  Update K_Sanad Set "
            Sql_K &= " Code_VR = " & "" & Val(txtCode.Text) & " "
            Sql_K &= " ,Date_KS ='" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_K &= " ,Date_KV ='" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_K &= " ,Sharh_KS ='" & Replace(Sharh_KS, "'", "''") & "' "
            Sql_K &= " ,Code_User= " & RALVELIN_User.z_User.Code_User & " "
            Sql_K &= " ,BGN = " & 1 & " "
            Sql_K &= " ,Code_K_Noe = " & 32 & " "
            Sql_K &= " ,ID_Sys= " & ID_SYS & " "
            Sql_K &= " Where Code_KS = " & Code_KS
            'ud_K_Variz
            Sql_H = " Update K_Variz Set "
            Sql_H &= "  Code_VR =  " & Val(txtCode.Text)
            Sql_H &= " ,Date_VR = '" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_H &= " ,Price =  " & Me.z_Price1.z_Price
            Sql_H &= " ,Code_HB =  " & Val(Z_SH1.z_ID)
            Sql_H &= " ,Code_Pr =  " & RALVELIN_Public.Null_Save(Val(Z_Project.z_ID))
            Sql_H &= " ,Code_Hz =  " & RALVELIN_Public.Null_Save(Val(z_Hazineh.z_ID))
            Sql_H &= " ,Babat = '" & Replace(txt_Babat.Text, "'", "''") & "' "
            Sql_H &= " ,Noe_V = " & Me.ComB_Noe.SelectedIndex & " "
            Sql_H &= " ,Peyghiry = " & Val(txt_Pey.Text) & " "
            Sql_H &= " ,Erja = " & Val(txt_Erj.Text) & " "
            Sql_H &= " ,BGN = 1 "
            Sql_H &= " ,Code_KS =  " & Code_KS
            Sql_H &= ",Code_Shobe = " & Z_SH_Shobe.Null_String
            Sql_H &= " Where Code_VR = " & TableCode
        Else
            ' A new record takes a fresh Code_KS from Max_Data, which also fills Code_GKS in the
            ' header insert.
            Code_KS = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
            ' Ad_K_Sanad

            Sql_K = "INSERT INTO K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
            Sql_K &= " VALUES( "
            Sql_K &= Code_KS
            Sql_K &= ",'" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_K &= ",'" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_K &= ",'" & Replace(Sharh_KS, "'", "''") & "' "
            Sql_K &= ", " & RALVELIN_User.z_User.Code_User & " "
            Sql_K &= ", " & 1 & " "
            Sql_K &= ", " & 32 & " "
            Sql_K &= ", " & ID_SYS & " "
            Sql_K &= ", " & Code_KS
            Sql_K &= ", " & Z_SH_Shobe.Null_String
            Sql_K &= ")"
            ' Add_K_Varize

            Sql_H = " Insert Into K_Variz (Code_VR,Date_VR,Price,Code_HB,Code_Pr,Code_Hz,Babat,BGN,Code_KS,Noe_V,Peyghiry,Erja,Code_Shobe) Values "
            Sql_H &= " (   " & Val(txtCode.Text)
            Sql_H &= " , '" & Replace(Me.Z_Date2.Text, "'", "''") & "' "
            Sql_H &= " ,  " & Me.z_Price1.z_Price
            Sql_H &= " ,  " & Val(Z_SH1.z_ID)
            Sql_H &= " ,  " & RALVELIN_Public.Null_Save(Val(Z_Project.z_ID))
            Sql_H &= " ,  " & RALVELIN_Public.Null_Save(Val(z_Hazineh.z_ID))
            Sql_H &= " , '" & Replace(txt_Babat.Text, "'", "''") & "' "
            Sql_H &= " , 1"
            Sql_H &= " ,  " & Code_KS
            Sql_H &= " ,  " & Me.ComB_Noe.SelectedIndex & " "
            Sql_H &= " ,  " & Val(txt_Pey.Text) & " "
            Sql_H &= " ,  " & Val(txt_Erj.Text) & " "
            Sql_H &= ",   " & Z_SH_Shobe.Null_String
            Sql_H &= ")"

        End If

        ' Runs in both modes so the header always carries the current record number.
        Sql_Ksd = "Update K_Sanad Set Code_VR =" & Val(txtCode.Text) & " Where Code_KS =" & Code_KS
        'Del-SSanad
        '----------------
        Sql_Kss = "Delete From K_SSanad Where Code_KS= " & Code_KS
        '--
        Sql_Ksm = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master) Values ( " & Code_KS & ", '" & Replace(Code_H, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_SF) & ", '" & Replace(txt_Babat.Text, "'", "''") & "', " & Bed & ", " & Bes & ", " & RALVELIN_Public.Null_Save(Val(Z_Project.z_ID)) & ", " & RALVELIN_Public.Null_Save(Val(z_Hazineh.z_ID)) & ",  1 ,1) "
        '----
        Sql_Kst = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN) Select " & Code_KS & ", Code_H, Code_SF, Sharh, Bed " & ", Bes, Code_Pr, Code_Hz,  BGN From " & Z_Multi1.z_Filde_Name & " Order By ROWNUMBER"

        ' The order matters: the header and K_Variz row are written first, and the delete must
        ' come before both line inserts, otherwise lines would be added to the old ones instead of
        ' replacing them.
        If K_Sanad_Save_Trans(Me, Code_KS, Me.Z_Date2.Text, New String() {Sql_K, Sql_H, Sql_Ksd, Sql_Kss, Sql_Ksm, Sql_Kst}, Z_SH_Shobe.z_ID) = False Then Return False
        ' The description is added to the shared autocomplete list for later entries.
        K_Sharh_Sanad.Add(txt_Babat.Text)
        txt_Babat.AutoCompleteCustomSource = K_Sharh_Sanad
        Mdl_K_SMS(Me, "VR", Code_KS, Val(txtCode.Text), Z_Date2.Text)
        '************************************************************************
        Code_KS = 0
        '************************************************************************
        RALVELIN_Public.User_Log(ZS_User_Log.zs_ADD_V, txtCode.Text, Me.Text)
        ' DialogResult Yes tells the calling form that the save succeeded.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
' On any error the message is shown and the function returns its default of False.
Error_:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")

    End Function

    ''' <summary>
    ''' Before the grid adds a line, it is given the form's price and description as starting
    ''' values.
    ''' </summary>
    Private Sub Z_Multi1_z_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Z_Multi1.z_New_Click
        Z_Multi1.z_tmp_Price = z_Price1.z_Price
        Z_Multi1.z_tmp_Matn = txt_Babat.Text
    End Sub

#End Region

End Class
