' Event handlers for an invoice form that serves every Zen_Noe_Faktor kind, with item rows kept in
' a temporary table named by Name_TMP_Data and shown in DGW. Load turns TableName into Noe_Faktor,
' sets captions and pickers for that kind, then either loads an existing invoice (TableCode > 0)
' or numbers a new one. Key-lost events pass focus along a fixed chain of header fields. Changing
' the person or account runs Find_Sarfasl, which fills the contact boxes and the credit label.
' Exit drops the temporary tables, and Back_SMA becomes the DialogResult on close.
Imports ESH.Public.User
Imports ESH.Public.AutoCode
Imports Sarresid.Mdls_Anbar
Imports ESH.Error
Imports ESH.Data
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

Partial Public Class Frm_A_Faktor
    Inherits ESH.Tools.Form

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Back_SMA is set to No in Load, so closing reports No unless other code has changed it.
        Me.DialogResult = Back_SMA
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Each temporary table is dropped through Del_Filde with its name placed inside the SQL
        ' text; the true flag is passed with each call.
        E_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True)
        E_Data.Sql_Command(Me, "Del_Filde '" & Tmp_Vizit_Filde & "'", True)
        E_Data.Sql_Command(Me, "Del_Filde '" & Tmp_Hazine_Filde & "'", True)
        Me.DialogResult = Back_SMA
    End Sub


    ''' <summary>
    ''' Code_K2F is stored before the form loads; a positive value makes Load for a new non-return
    ''' invoice call MDL_Ob_ENTM instead of running the full CmdNew reset.
    ''' </summary>
    Public Sub New(Optional ByVal Code_K2F As Long = 0)
        MyBase.New()
        EditMode = False
        Me.Code_K2F = Code_K2F
        InitializeComponent()
        ' Runs after InitializeComponent, because the combo's items exist only from that point.
        cmbBGN.SelectedIndex = 0
        Shobe_Load(Z_SH_Shobe)
    End Sub


    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Back_SMA = DialogResult.No

        ESH_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
        CmdSave.Visible = Mdls_Anbar.A_Is_Editble
        CmdNew.Visible = Mdls_Anbar.A_Is_Editble
        CmdSNew.Visible = Mdls_Anbar.A_Is_Editble
        CmdSEdit.Visible = Mdls_Anbar.A_Is_Editble
        If ESH_User.z_User.Sanad_Edit = False Then
            E_Error.MDL_MsgBox("شما اجازه اصلاح اسناد را ندارید")
            CmdSave.Enabled = False
            CmdSave.Visible = False
            cmdPrint.Visible = False
            cmdPrint.Enabled = False
        End If
        ' TableName must already hold a Zen_Noe_Faktor value, because every kind-specific branch
        ' below and in Find_Sarfasl depends on Noe_Faktor.
        Noe_Faktor = CType(TableName, Mdls_Anbar.Zen_Noe_Faktor)
        ' User_BGN comes back as the result, and IS_Person is passed to receive the second column.
        ' IS_Person then decides which pickers are shown.
        BGN_User = E_Data.Find_Dual_Data(Me, "Select User_BGN,IS_Person From A_Setting ", IS_Person)
        ' The Tag records the level comparison. For example, User_BGN 2 and Level_User 3 give "1",
        ' and equal levels give "0".
        If BGN_User < ESH_User.z_User.Level_User Then
            cmbBGN.Tag = "1"
        Else
            cmbBGN.Tag = "0"
        End If

        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.F_Kharid
                ' If no Code_H_KT is configured in A_Setting, the discount field is disabled for
                ' this kind.
                If E_Data.Find_Data(Me, "Select Code_H_KT From A_Setting") = Nothing Then _
                    Price_Takhfif.Enabled = False
                Me.Text = "فاكتور خريد"
                GRP.Text = "مشخصات فروشنده"
            Case Mdls_Anbar.Zen_Noe_Faktor.F_K_Barghasht
                Me.Text = "فاكتور برگشت از خريد"
                GRP.Text = "مشخصات فروشنده"
                b_LBL.Visible = True
                b_TXT.Visible = True
                ' Mid from position 3 drops the first two characters of Code_F_B. For example,
                ' "AB123" becomes "123".
                b_TXT.Text = Mid(Code_F_B, 3)
                Is_Barghasht = True
            Case Mdls_Anbar.Zen_Noe_Faktor.F_Forosh
                If E_Data.Find_Data(Me, "Select Code_H_FT From A_Setting") = Nothing Then _
                     Price_Takhfif.Enabled = False

                Me.Text = "فاكتور فروش"
                GRP.Text = "مشخصات خريدار"
            Case Mdls_Anbar.Zen_Noe_Faktor.F_F_Barghasht
                Me.Text = "فاكتور برگشت از فروش"
                GRP.Text = "مشخصات خريدار"
                b_LBL.Visible = True
                b_TXT.Visible = True
                b_TXT.Text = Mid(Code_F_B, 3)
                Is_Barghasht = True
            Case Mdls_Anbar.Zen_Noe_Faktor.F_F_PishFaktor
                Me.Text = "پيش فاكتور"
                GRP.Text = "مشخصات درخواست كننده"
                cmbBGN.Visible = False
                Label12.Visible = False

        End Select
        GroupBox3.Text = GRP.Text

        ' A person picker replaces the account and Sarfasl pickers when IS_Person is true, and the
        ' reverse when it is false.
        Z_Person.Visible = IS_Person
        Z_S_Sarfasl.Visible = IS_Person = False
        Z_S_Hesab.Visible = IS_Person = False
        ' Kinds are grouped the same way as in Find_Sarfasl: these two filter persons on Code_H_K,
        ' and the other three filter on Code_H_F.
        Select Case Noe_Faktor
            Case Mdls_Anbar.Zen_Noe_Faktor.F_K_Barghasht, Mdls_Anbar.Zen_Noe_Faktor.F_Forosh
                Z_Person.Z_SQL = " AND Code_H_K IS Not Null"
            Case Mdls_Anbar.Zen_Noe_Faktor.F_F_Barghasht, Mdls_Anbar.Zen_Noe_Faktor.F_Kharid, _
                 Mdls_Anbar.Zen_Noe_Faktor.F_F_PishFaktor
                Z_Person.Z_SQL = " AND Code_H_F IS Not Null"

        End Select


        ' An existing invoice is loaded after SMA. A new one only gets the next number from
        ' Mdl_AN_Max_Faktor. For return invoices the setup stops there, with no further setup
        ' call.
        If TableCode > 0 Then
            SMA()
            L_Data()
            MDL_Ob_ENTM()
        Else
            SMA()
            txtCode.Text = CStr(Mdl_AN_Max_Faktor(Me, Noe_Faktor, 0))

            If Is_Barghasht = False Then
                If Code_K2F > 0 Then
                    MDL_Ob_ENTM()
                Else
                    CmdNew_Click(CmdNew, Nothing)
                End If

            End If

        End If


    End Sub

    Private Sub Z_Person_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Z_Person.LostFocus

        Find_Sarfasl(sender, False)

    End Sub
    Private Sub Z_S_Sarfasl_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_S_Sarfasl.Z_KeyLost, Z_Person.Z_KeyLost

        Find_Sarfasl(sender, False)
    End Sub
    ''' <summary>
    ''' CodeH_P and Code_SF come either from the account and Sarfasl pickers or, for persons, from
    ''' A_T_Person columns that depend on the invoice kind. Contact fields are filled only when
    ''' IS_Etebar is false, while the credit label is always recomputed.
    ''' </summary>
    Private Sub Find_Sarfasl(ByVal Sender As Object, ByVal IS_Etebar As Boolean)

        Dim Price As Double
        Dim Value As Double
        Dim etebar As Boolean = True
        Dim ID_H As String = ""
        Dim Name As String = ""
        Dim tel As String = ""
        Dim Mobile As String = ""
        Dim Code_SF As Long = 0
        Dim CodeH_P As String = Nothing

        If IS_Person = False Then
            CodeH_P = Z_S_Hesab.z_ID
            Code_SF = Val(Z_S_Sarfasl.z_ID)
        ElseIf IS_Person = etebar Then
            Select Case Noe_Faktor
                Case Mdls_Anbar.Zen_Noe_Faktor.F_K_Barghasht, Mdls_Anbar.Zen_Noe_Faktor.F_Forosh
                    CodeH_P = E_Data.Find_Dual_Data(Me, "Select Code_H_K,Code_SF_K From A_T_Person Where Code_AP =" & Val(Z_Person.z_ID), Code_SF)
                Case Mdls_Anbar.Zen_Noe_Faktor.F_F_Barghasht, Mdls_Anbar.Zen_Noe_Faktor.F_Kharid, _
                     Mdls_Anbar.Zen_Noe_Faktor.F_F_PishFaktor
                    CodeH_P = E_Data.Find_Dual_Data(Me, "Select Code_H_F,Code_SF_F From A_T_Person Where Code_AP =" & Val(Z_Person.z_ID), Code_SF)
            End Select
        End If
        If IS_Etebar = False Then
            ' Contact lookup is skipped when the sender is empty or no Sarfasl was resolved
            ' (Code_SF 0).
            If Sender.Text <> Nothing And Code_SF > 0 Then

                ' The concatenated name is the return value kept in ID_H and shown in txtTavasot.
                ' The next four columns are passed for Name, tel, Mobile and SF_Noe_Price, so
                ' Company_SF feeds Name.
                ID_H = E_Data.Find_Dual_Data(Me, "Select SF_SMS_Name + ' ' + LName_SF + ' ' + Fame_SF , " _
                & "Company_SF,Tel_SF,Mobile_SF,ID_H_SFG From H_Sarfasl Where Code_SF = " & Code_SF, _
                 Name, tel, Mobile, SF_Noe_Price)
                If Name <> Nothing Then
                    TxtName.Text = Name
                    txtTavasot.Text = ID_H
                Else
                    ' With no company value, the sender's own text is used as the name.
                    TxtName.Text = Sender.Text

                    txtTavasot.Text = ID_H
                End If
                ' Mobile takes priority over the landline, and the landline is used only when
                ' mobile is empty.
                If Mobile <> Nothing Then
                    txtTel.Text = Mobile
                Else
                    txtTel.Text = tel
                End If
            End If

        End If

        ' TableCode and the current Price_Mandeh amount are passed along with the account and
        ' Sarfasl; the label then shows Price, Value and their difference.
        MDL_A_Price_Etebar(Me, CodeH_P, Code_SF, TableCode, Price_Mandeh.z_Price, Price, Value)
        lbl_Etebar.Text = _
        "اعتبار: " & Mdl_Price_Format(Price) & "     مانده قبلی: " & _
          Mdl_Price_Format(Value) & "     مانده اعتبار: " & _
          Mdl_Price_Format(Price - Value)
        ' A zero or positive remainder is green. For example, 1000 - 1200 = -200 turns the label
        ' red.
        If Price - Value >= 0 Then
            lbl_Etebar.ForeColor = Color.Green
        Else
            lbl_Etebar.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Z_S_Sarfasl and Z_Person key-lost events are also handled by Z_S_Sarfasl_Z_KeyLost, so both
    ''' handlers run for them.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtCode.Z_Keylost, Z_S_Sarfasl.Z_KeyLost, Z_Date1.Z_KeyLost, Z_S_Hesab.Z_KeyLost, _
    txtSharh.Z_Keylost, cmbUser.Z_Keylost, txtSN.Z_Keylost, Price_Takhfif.Z_KeyLost, _
             Z_S_Hazine.Z_KeyLost, TxtName.Z_Keylost, txtTavasot.Z_Keylost, txtTel.Z_Keylost, _
             Z_S_Project.Z_KeyLost, cmbBGN.Z_Keylost, Z_Person.Z_KeyLost
        Select Case sender.Name

            Case txtCode.Name
                ' Focus leaves the code box only once it holds a positive number.
                If Val(txtCode.Text) > 0 Then Z_Date1.Focus()

            Case Z_Date1.Name
                txtSN.Focus()

            Case txtSN.Name
                cmbBGN.Focus()

            Case cmbBGN.Name
                If IS_Person Then
                    Z_Person.Focus()
                Else
                    Z_S_Hesab.Focus()
                End If
            Case Z_S_Hesab.Name
                Z_S_Sarfasl.Focus()
            ' Project and expense pickers are visited only when MDL_IS_Project or MDL_IS_Hazineh
            ' report them in use; otherwise focus goes straight to row entry.
            Case Z_S_Sarfasl.Name, Z_Person.Name
                If MDL_IS_Project(Me) = True Then
                    Z_S_Project.Focus()
                Else
                    If MDL_IS_Hazineh(Me) = True Then
                        Z_S_Hazine.Focus()
                    Else
                        CmdSNew.Focus()
                    End If
                End If
            Case Z_S_Project.Name
                If MDL_IS_Hazineh(Me) = True Then
                    Z_S_Hazine.Focus()
                Else
                    CmdSNew.Focus()
                End If
            Case Z_S_Hazine.Name
                CmdSNew.Focus()

            Case TxtName.Name
                txtTavasot.Focus()
            Case txtTavasot.Name
                txtTel.Focus()
            Case txtTel.Name
                cmbUser.Focus()

            Case cmbUser.Name
                txtSharh.Focus()
            Case txtSharh.Name
                ' With rows present, focus goes to adding another row; an empty grid moves on to
                ' the discount.
                If DGW.RowCount > 0 Then
                    CmdSNew.Focus()
                Else
                    Price_Takhfif.Focus()
                End If
            Case Price_Takhfif.Name
                CmdSave.Focus()
        End Select
    End Sub


    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick

        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid's own Enter handling. Enter then edits the current row, or
            ' starts a new row when the grid is empty.
            e.Handled = True
            If DGW.RowCount > 0 Then
                CmdSEdit_Click(CmdSEdit, Nothing)
            Else
                CmdSNew_Click(CmdSNew, Nothing)
            End If
        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If ESH_User.Mdl_User_New = False Then Exit Sub
        ' When CmdNew is disabled, the same shortcut adds a row instead of resetting the invoice.
        If CmdNew.Enabled = False Then
            CmdSNew_Click(CmdSNew, e)
        Else
            MDL_Ob_ENTM()
            Empty()

            If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)

            txtCode.Text = CStr(Mdl_AN_Max_Faktor(Me, Noe_Faktor, 0))

            Select Case Noe_Faktor
                Case Mdls_Anbar.Zen_Noe_Faktor.F_Kharid
                    ' Only F_Kharid empties the temporary item table and reloads it here; if the
                    ' delete fails, the default account is not set.
                    If E_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True) = False Then Exit Sub
                    SMA()
                    ' Null_Load wraps a setting that may be empty before it becomes the default
                    ' account. F_Forosh reads Code_H_F instead of Code_H_K.
                    Z_S_Hesab.z_ID = ESH_Public.Null_Load(E_Data.Find_Data(Me, "Select Code_H_K From A_Setting"))
                Case Mdls_Anbar.Zen_Noe_Faktor.F_Forosh
                    Z_S_Hesab.z_ID = ESH_Public.Null_Load(E_Data.Find_Data(Me, "Select Code_H_F From A_Setting"))

            End Select
            Focus_(txtCode)
        End If
    End Sub

    Private Sub Empty()
        ' TableCode 0 marks the form as holding a new invoice. Noe_Faktor keeps the kind, because
        ' it was already derived in Load.
        TableCode = 0
        TableName = Nothing
        txtCode.Clear()
        txtSharh.Clear()

        Z_Date1.Text = MeDate
        cmbUser.SelectedIndex = 0
        ' Def_BGN must convert to an integer that is a valid index of cmbBGN.
        cmbBGN.SelectedIndex = CInt(E_Data.Find_Data(Me, "Select Def_BGN From A_Setting"))
        Z_Person.Clear()
        Price_Kala.Clear()
        Price_Vizitor.Clear()
        Price_Hazine.Clear()
        Price_Takhfif.Clear()
        Price_Mandeh.Clear()
        Z_S_Hazine.Clear()
        Z_S_Hesab.Clear()
        Z_S_Project.Clear()
        Z_S_Sarfasl.Clear()

        txtSN.Clear()
        TxtName.Clear()
        txtTavasot.Clear()
        txtTel.Clear()
        lbl_Etebar.Text = Nothing
        If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)

        ' The filter ID_FF = -1 binds the grid to an empty result that still has every column.
        ' Jame is Num_F × (Price − Takhfif); for example, 3 × (1000 − 100) = 2700.
        If E_Data.SMA(Me, DGW, "Select ROW_NUMBER() OVER(ORDER BY ID_FF) as 'radif',Code_AN,FK.Code_K,Name_K,FK.Sharh_K,FK.Num_F ,A_Vahed.Name_VH,Convert(bigint,FK.Price),Convert(bigint,FK.Takhfif), " _
        & "Convert(Bigint,FK.Num_F * (Convert(Bigint,FK.Price)-FK.Takhfif)) as Jame,FK.Zarib,FK.ID_FF from " & Name_TMP_Data & " FK " & _
          "Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K " & _
         "Inner Join A_Vahed On FK.Code_VH = A_Vahed.Code_VH " & _
         "Where FK.ID_FF = -1") = False Then Exit Sub

        SMA_Title()

    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If ESH_User.Mdl_User_Delete = False Then Exit Sub
        ' ID_FF is read from the row's last cell, matching its last place in the grid query, and
        ' cell 3 supplies the name shown in the prompt. The grid is refreshed through SMA only
        ' when the delete is confirmed.
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_FF", Me.DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, "", _
            " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(3).Value & "'" & vbCrLf & " هستيد؟", True, False) Then SMA()
    End Sub

End Class
