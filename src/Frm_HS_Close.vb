''' <summary>
''' Closes the balances of an account (and its sub-accounts, or one of its detail accounts) into
''' another account with one voucher, by the rule of the closing voucher (Frm_HS_Dore), through
''' Frm_HS_Close_Base.Close_Sanad.
''' </summary>
Public Class Frm_HS_Close
    Inherits Frm_HS_Close_Base

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim H As String = Z_Hesab1.z_ID & ""
        If H = "" Then E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "") : Exit Sub
        Dim W As String = " AND Left(SS.Code_H," & H.Length & ") = '" & Replace(H, "'", "''") & "'"
        If Val(Z_Sarfasl1.z_ID) > 0 Then W &= " AND SS.Code_SF = " & Val(Z_Sarfasl1.z_ID)
        Save("", W, "سند با موفقيت صادر شد")
    End Sub
End Class
