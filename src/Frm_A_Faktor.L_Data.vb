' Loads the A_Faktor record whose Code_F equals TableCode into the form's controls, then
' recomputes the expense and visitor amounts from the loaded prices. When either module check
' flags the record, the save, new, delete and print buttons are hidden. Any runtime error jumps to
' one handler that reports it through E_Error.Error_Box.
Imports RALVELIN.Public
Imports System.Linq

Partial Public Class Frm_A_Faktor
    Inherits ESH.Tools.Form

    Public Sub L_Data()
        On Error GoTo L0
        Dim DT As New DataSet
        ' The result is read from the table named "DB"; a failed open or an empty result leaves
        ' the form untouched.
        If E_Data.Open_Data(Me, DT, "Select * from A_Faktor Where Code_F =" & TableCode, Nothing, "DB") = False Then Exit Sub

        Dim DTR As DataTable = DT.Tables("DB")
        If DTR.Rows.Count = 0 Then Exit Sub
        If MDL_A_IS_Barghast(Me, Val(TableCode), False) Or Mdls_Anbar.MDL_A_IS_Ghati(Me, Val(TableCode)) Then
            CmdSave.Visible = False : CmdNew.Visible = False : CmdSNew.Visible = False
            CmdSDelete.Visible = False : cmdPrint.Visible = False
        End If
        ' Mid from position 3 drops the first two characters of the stored code, so "1205" shows
        ' as "05".
        txtCode.Text = Mid(DTR.Rows(0).Item("Code_F").ToString, 3)
        Z_Date1.Text = DTR.Rows(0).Item("Date_F").ToString
        txtSharh.Text = DTR.Rows(0).Item("Sharh_F").ToString
        txtSN.Text = DTR.Rows(0).Item("SN_F").ToString
        ' The Else covers both statements after it: a person record sets only Z_Person, otherwise
        ' the account and Sarfasl ids are both set.
        If IS_Person = True Then Z_Person.z_ID = RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_AP")) Else Z_S_Hesab.z_ID = DTR.Rows(0).Item("Code_H").ToString : Z_S_Sarfasl.z_ID = RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_SF"))
        Z_S_Hazine.z_ID = RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_Hz"))
        Z_S_Project.z_ID = RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_Pr"))
        Price_Takhfif.z_Price = Val(DTR.Rows(0).Item("Takhfif_F"))
        TxtName.Text = DTR.Rows(0).Item("Name_F").ToString
        txtTavasot.Text = DTR.Rows(0).Item("Tavasot").ToString
        txtTel.Text = DTR.Rows(0).Item("Tel").ToString
        CHB_Mal.Checked = DTR.Rows(0).Item("IS_MAL").ToString
        cmbBGN.SelectedIndex = DTR.Rows(0).Item("BGN")
        b_TXT.Text = Mid(RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_F_B")), 3)
        If Darsad_Mal = 0 And TableCode = 0 Then CHB_Mal.Checked = False
        ' The index is the record's level above the current user's level, e.g. 5 minus 3 gives 2;
        ' lower levels clear the selection.
        If DTR.Rows(0).Item("Level_U") < RALVELIN_User.z_User.Level_User Then cmbUser.SelectedIndex = -1 Else cmbUser.SelectedIndex = DTR.Rows(0).Item("Level_U") - RALVELIN_User.z_User.Level_User
        User_Info1.Z_Load(DTR.Rows(0).Item("Code_User"))
        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(DTR.Rows(0).Item("Code_Shobe"))
        If Is_Barghasht = True Then MDL_Ob_ENTM()
        ' Tag keeps the signed total while z_Price shows its absolute value; the second argument
        ' is the goods price net of discount.
        Price_Hazine.Tag = Sum_Hazine(Price_Kala.z_Price, Price_Kala.z_Price - Price_Takhfif.z_Price)
        Price_Hazine.z_Price = Math.Abs(Val(Price_Hazine.Tag))
        Price_Vizitor.Tag = Sum_Vizitor(Price_Kala.z_Price, Price_Kala.z_Price - Price_Takhfif.z_Price, False)
        Price_Vizitor.z_Price = Sum_Vizitor(Price_Kala.z_Price, Price_Kala.z_Price - Price_Takhfif.z_Price, True)
        Find_Sarfasl(Nothing, True)
        DTR = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

End Class
