' Re-runs reports that users saved earlier, and handles several main-menu and context-menu
' commands on the MDI main form. A saved report is a User_Save_Report row holding a delete script,
' a create script and a parameter string. The report click handler fills in the session's
' temporary id, clears and rebuilds the temporary objects, then dispatches on the button's Tag to
' a report routine and drops the objects again. The context-menu handler deletes or edits a saved
' report and reloads the shortcut list when that succeeds. Each remaining handler opens one form
' or runs one routine.
Imports System.Math
Imports ESH.SMS
Imports ESH.Tools
Imports Janus.Windows.NavBar
Imports Stimulsoft.Report
Imports Janus.Windows
Imports Stimulsoft.Base.Json.Linq
Imports Stimulsoft.Report.Components
Imports ESH.Data
Partial Public Class MdiMainForm
    Inherits ESH.Tools.Form

    ''' <summary>
    ''' The clicked control's Name carries the ID_SR of the saved row, and its Tag selects the
    ''' report kind. Only rows with BGN = 1 are read, and the handler exits quietly if the query
    ''' fails or finds no row.
    ''' </summary>
    Private Sub xReport_BTn_Click(sender As Object, ByVale As EventArgs)
        Dim D_T As New DataTable, Str_Filde As String = "@###@"
        If Not E_Data.Open_Data(Me, D_T, "Select * from User_Save_Report Where BGN = 1 AND ID_SR=" & Val(sender.name), True) Then Exit Sub
        If D_T.Rows.Count = 0 Then Exit Sub

        ' In each stored text, "char(39)" becomes a single quote and "@###@" becomes ID_SYS_TMP,
        ' so temporary names are per session. Scripts split on ";" plus CRLF and parameters split
        ' on "@#@". For example, "Drop Table T_@###@;" CRLF "Select 1" with ID_SYS_TMP 7 gives
        ' "Drop Table T_7" and "Select 1".
        Dim S_Del = Split(Replace(Replace(D_T.Rows(0)("SQL_Del"), "char(39)", "'"), Str_Filde, ID_SYS_TMP), ";" & vbCrLf)
        Dim S_Create = Split(Replace(Replace(D_T.Rows(0)("SQL_Create"), "char(39)", "'"), Str_Filde, ID_SYS_TMP), ";" & vbCrLf)
        Dim Str_P = Split(Replace(Replace(D_T.Rows(0)("Parametr"), "char(39)", "'"), Str_Filde, ID_SYS_TMP), "@#@")
        Select Case CType(sender.tag, Zen_Noe_HSG)
            Case Zen_Noe_HSG.zn_HSG_Taraz_4H, Zen_Noe_HSG.zn_HSG_Taraz_2H, Zen_Noe_HSG.zn_HSG_Taraz_4HS,
                    Zen_Noe_HSG.zn_HSG_Taraz_2HS, Zen_Noe_HSG.zn_HSG_TarazSF_2, Zen_Noe_HSG.zn_HSG_TarazSF_4
                ' The delete script runs before creating, so leftovers from an earlier run do not
                ' clash. It runs again after the report to remove the objects. Any failing step
                ' ends the handler.
                If Not SP_Command_For(S_Del) Then Exit Sub
                If Not SP_Command_For(S_Create) Then Exit Sub
                ' The saved parameter string must hold at least six fields here, and fields 3 and
                ' 4 are read as numbers through Val.
                Mdl_HS_G_Taraz(Me, Str_P(0), Str_P(1), Str_P(2), Val(Str_P(3)), Val(Str_P(4)), Str_P(5), Nothing, False, False, True, False, False, Nothing, -1)
                If Not SP_Command_For(S_Del) Then Exit Sub
            Case Zen_Noe_HSG.zn_HSG_Daftar_H, Zen_Noe_HSG.zn_HSG_Daftar_HS, Zen_Noe_HSG.zn_HSG_Daftar_SF
                If Not SP_Command_For(S_Del) Then Exit Sub
                If Not SP_Command_For(S_Create) Then Exit Sub
                ' This call needs at least twelve parameter fields, and fields 5 and 6 are
                ' numeric.
                MDL_HS_G_Daftar(Me, Str_P(0), Str_P(1), Str_P(2), Str_P(3), Str_P(4), Val(Str_P(5)), Val(Str_P(6)), Str_P(7), Str_P(8), Str_P(9), Str_P(10), Str_P(11), "", False, False, True, False, False)
                If Not SP_Command_For(S_Del) Then Exit Sub
            Case Zen_Noe_HSG.zn_HSG_Rozname
                Dim S_Name As String = "Tmp_HS_Rozname_" & ID_SYS_TMP
                If S_Create.Length > 0 Then
                    Dim DS As New DataSet
                    ' Only the first create statement is used. It is appended straight after the
                    ' view name, so the stored text must supply its own AS clause, unlike the
                    ' branches below, which add " AS ".
                    If Not E_Data.Sql_Command(Me, " Create View " & S_Name & " " & S_Create(0), True, "", Nothing) Then Exit Sub
                    If E_Data.Open_Data(Me, DS, Str_P(0), Nothing, "روزنامه") Then Mdl_Reprot_Load(Me, DS, "HS_D_Roz", "دفتر روزنامه", True, True, True, True, "", 0, "-1")
                    ' The view name goes to Del_Filde whether or not the report data opened.
                    E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing)
                End If
            Case Zen_Noe_HSG.zn_HSG_Rozname_Mah
                Dim S_Name As String = "Tmp_HS_Rozname_" & ID_SYS_TMP
                If S_Create.Length > 0 Then
                    If Not E_Data.Sql_Command(Me, " Create View " & S_Name & " " & S_Create(0), True, "", Nothing) Then Exit Sub
                    ' This call uses no saved parameters, only the view created just above.
                    Mdl_HS_G_Taraz(Me, "", Zen_Noe_HSG.zn_HSG_Rozname_Mah, "دفتر ماهنامه", 0, 0, Nothing, Nothing, False, False, True, False, False, Nothing, -1)
                    E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing)
                End If
            Case Else
                ' Tags not matched above hold a Zen_Noe_Prv value plus 100. For example, tag 105
                ' maps to Zen_Noe_Prv value 5, and that reduced value is what each report routine
                ' receives. A tag matching no case does nothing.
                Select Case CType(sender.tag - 100, Zen_Noe_Prv)
                    Case Zen_Noe_Prv.zn_A_Kardex
                        Dim F_TMP_Name = Mdl_TMP_Name("A_Rpt_", False)
                        If Not E_Data.Sql_Command(Me, " Create View " & F_TMP_Name & " AS " & S_Create(0), True, "", Nothing) Then Exit Sub
                        ' Str_P(0) and Str_P(1) are passed as numbers, together with the view name
                        ' from Mdl_TMP_Name.
                        Mdl_A_G_Kardex(Me, sender.tag - 100, Val(Str_P(0)), Val(Str_P(1)), "", F_TMP_Name, 0, 0)

                    Case Zen_Noe_Prv.zn_A_Mojodi, Zen_Noe_Prv.zn_A_Mojodi_Mablagh, Zen_Noe_Prv.zn_A_Mojodi_Rialy
                        Dim F_TMP_Name = Mdl_TMP_Name("A_Rpt_", False)
                        If S_Create.Length > 0 Then
                            If Not E_Data.Sql_Command(Me, " Create View " & F_TMP_Name & " AS " & S_Create(0), True, "", Nothing) Then Exit Sub
                            ' The stock form gets the view name and Str_P(0). Del_Filde runs on
                            ' the view after MDL_Form_Load returns.
                            MDL_Form_Load(Me, New Frm_Prv("گزارش موجودي انبار", sender.tag - 100, F_TMP_Name, Str_P(0), 0, 0, ""), Nothing, Nothing, False, True)
                            E_Data.Sql_Command(Me, " Del_Filde " & F_TMP_Name, True, "", Nothing)
                        End If
                    Case Zen_Noe_Prv.zn_K_Sanad, Zen_Noe_Prv.zn_K_Check, Zen_Noe_Prv.zn_K_Naghd, Zen_Noe_Prv.zn_K_Variz, Zen_Noe_Prv.zn_K_Internet, Zen_Noe_Prv.zn_K_V_Check
                        Dim F_TMP_Name = Mdl_TMP_Name("K_Rpt_", False)
                        If S_Create.Length > 0 Then
                            If Not E_Data.Sql_Command(Me, " Create View " & F_TMP_Name & " AS " & S_Create(0), True, "", Nothing) Then Exit Sub
                            ' The treasury report reads the view just created, and the view is
                            ' handed to Del_Filde afterwards.
                            Mdl_K_G_Reprot(Me, F_TMP_Name, sender.tag - 100, "گزارش اسناد خزانه", 0, 0, "")
                            E_Data.Sql_Command(Me, " Del_Filde " & F_TMP_Name, True, "", Nothing)
                        End If
                End Select

        End Select


    End Sub


    ''' <summary>
    ''' CMS_Report.SourceControl is the shortcut the menu was opened on, and its Name is the ID_SR.
    ''' The shortcut list reloads only after a confirmed delete or an OK from the edit form.
    ''' </summary>
    Private Sub CMS_Report_Click(sender As Object, e As EventArgs) Handles TS_SR_Del.Click, TS_SR_Edit.Click
        Select Case sender.name
            Case TS_SR_Del.Name
                If E_Data.MsgBox_Delete(Me, "User_Save_Report", "ID_SR", Val(CMS_Report.SourceControl.Name), "", "آیا مایل به حذف " & CMS_Report.SourceControl.Text & " هستید؟", True, False) Then Load_Report_Short()
            Case TS_SR_Edit.Name
                If MDL_Form_Load(Me, New Frm_Report_Save("", "", "", "", 0, Val(CMS_Report.SourceControl.Name)), Nothing, Nothing, False, True) = DialogResult.OK Then Load_Report_Short()

        End Select



    End Sub


    Private Sub Mt_H_ST_Tankhah_Click(sender As Object, e As EventArgs) Handles Mt_H_ST_Tankhah.Click
        MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_HS_Tankhah, False, False, Nothing, Nothing)
    End Sub


    Private Sub Mt_SMS_Send_All_Click(sender As Object, e As EventArgs) Handles Mt_SMS_Send_All.Click
        MDL_Form_Load(Me, New Frm_SMS_Sarfasl, Nothing, Nothing, True, True)

    End Sub

    Private Sub Mt_H_ST_Close_Click(sender As Object, e As EventArgs) Handles Mt_H_ST_Close.Click
        MDL_Form_Load(Me, New Frm_HS_Close(), Nothing, Nothing, True, True)
    End Sub


    Private Sub Mt_S_Excel_Click(sender As Object, e As EventArgs) Handles Mt_S_Excel.Click
        MDL_Form_Load(Me, New frm_Import_Excell(ESH_User.z_User.Code_User, MeDate), Nothing, Nothing, True, True)
    End Sub

    Private Sub mt_HS_Import_Excell_Click(sender As Object, e As EventArgs) Handles mt_HS_Import_Excell.Click
        MDL_Form_Load(Me, New frm_HS_Import_Excell(), Nothing, Nothing, True, True)
    End Sub


    Private Sub Mt_ST_Update_Click(sender As Object, e As EventArgs) Handles Mt_ST_Update.Click
        ' If the update form closes with Ignore, End terminates the whole application at once.
        If MDL_Form_Load(Me, New frm_Update("Sarresid", My.Application.Info.Version.ToString, ESH_Lock.Lock_Date, ESH_Lock.GetSerial(Nothing), G_Form_BackColor, G_Form_BackColor, Nothing), Nothing, Nothing, False, True) = Windows.Forms.DialogResult.Ignore Then End

    End Sub

    Private Sub Mt_A_H_Kharid_Click(sender As Object, e As EventArgs) Handles Mt_A_H_Kharid.Click
        MDL_A_Faktor(Me, Zen_Noe_Faktor.H_Kharid, False)
    End Sub

    Private Sub Mt_A_H_Forosh_Click(sender As Object, e As EventArgs) Handles Mt_A_H_Forosh.Click
        MDL_A_Faktor(Me, Zen_Noe_Faktor.H_Forosh, False)
    End Sub

    Private Sub Mt_ST_Server_Click(sender As Object, e As EventArgs) Handles Mt_ST_Server.Click
        ' Starts a server sync with the "ACC" argument.
        Mdls_Sarresid.Server_Sync("ACC")
    End Sub

    Private Sub Mt_S_SQL_Click(sender As Object, e As EventArgs) Handles Mt_S_SQL.Click
        MDL_Form_Load(Me, New frm_ST_SQL(ESH_User.z_User.Code_User), Nothing, Nothing, True, True)
    End Sub

End Class
