Imports Sarresid.Mdls_Sanad

''' <summary>
''' Ledger of an account (and everything under it), of a detail account, or of both together,
''' over an optional date and voucher range. MDL_HS_G_Daftar builds and shows it.
''' </summary>
Public Class Frm_HS_G_Daftar
    Inherits Frm_HS_G_Base

    ''' <summary>
    ''' The arguments of MDL_HS_G_Daftar, in its order; Nothing when no account or detail account
    ''' is chosen. An account filter takes the account and all its sub-accounts (code prefix).
    ''' </summary>
    Public Shared Function Daftar_Args(ByVal cCode_H As String, ByVal cCode_SF As Long, ByVal S1 As Long, ByVal S2 As Long, ByVal D1 As String, ByVal D2 As String) As Object()
        Dim W As String = ""
        Dim Noe As Zen_Noe_HSG
        Dim Cap As String
        If cCode_H <> "" Then W = " AND Left(HS_SSanad.Code_H," & cCode_H.Length & ") = '" & Replace(cCode_H, "'", "''") & "'"
        If cCode_SF > 0 Then W &= " AND HS_SSanad.Code_SF = " & cCode_SF
        If cCode_H <> "" And cCode_SF > 0 Then
            Noe = Zen_Noe_HSG.zn_HSG_Daftar_HS : Cap = "دفتر حساب و سرفصل "
        ElseIf cCode_H <> "" Then
            Noe = Zen_Noe_HSG.zn_HSG_Daftar_H : Cap = "دفتر حساب "
        ElseIf cCode_SF > 0 Then
            Noe = Zen_Noe_HSG.zn_HSG_Daftar_SF : Cap = "دفتر سرفصل "
        Else
            Return Nothing
        End If
        Return New Object() {W, Noe, Cap, cCode_H, cCode_SF, 0, 0, "", S1, S2, D1, D2}
    End Function

    Private Function Args() As Object()
        Range_Where()
        Dim A As Object() = Daftar_Args(Z_Hesab1.z_ID & "", Val(Z_Sarfasl1.z_ID), S1, S2, D1, D2)
        If A Is Nothing Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Return Nothing
        End If
        If A(3) <> "" Then A(2) &= Mdls_Hesab.MDL_H_Name_Hesab(A(3)) & " "
        If A(4) > 0 Then A(2) &= Mdls_Hesab.MDL_H_Name_Sarfasl(A(4))
        Return A
    End Function

    Private Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim A As Object() = Args()
        If A Is Nothing Then Exit Sub
        MDL_HS_G_Daftar(Me, A(0), A(1), A(2), A(3), A(4), A(5), A(6), A(7), A(8), A(9), A(10), A(11))
    End Sub

    ''' <summary>
    ''' Saves the report's arguments, joined by "@#@" in MDL_HS_G_Daftar's order, which is how the
    ''' main form's saved-report buttons replay a ledger.
    ''' </summary>
    Private Sub CmdSaveRepor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveRepor.Click
        If Not ESH_User.Mdl_User_Report_Save Then Exit Sub
        Dim A As Object() = Args()
        If A Is Nothing Then Exit Sub
        Dim Str_Save As String = ""
        For i As Integer = 0 To A.Length - 1
            Str_Save &= IIf(i = 0, "", "@#@") & Replace(A(i) & "", "'", "char(39)")
        Next
        MDL_Form_Load(Me, New Frm_Report_Save(A(2), Str_Save, "", "", A(1), 0), Nothing, Nothing, False, True)
    End Sub
End Class
