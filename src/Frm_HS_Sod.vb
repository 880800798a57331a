Imports Sarresid.Mdls_Sanad

''' <summary>
''' The profit-and-loss voucher: closes the balances of the profit-and-loss groups (H_Groh
''' Noe_Taraz 3 income, 4 expense, by the first-level account as Frm_HS_Dore finds a group) into
''' the chosen account, through Frm_HS_Close.Close_Sanad.
''' </summary>
Public Class Frm_HS_Sod
    Public TableCode As Long
    Public TableName As String

    Public Sub New()
        InitializeComponent()
        Z_Date1.Text = Dore_E_Date
        txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
        txtSharh.Text = "سند سود و زيان"
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Shared Function Sod_Join() As String
        Return " INNER JOIN dbo.H_Hesab H2 ON Left(SS.Code_H," & Mdls_Hesab.H_Sath(0).Len_Sath & ") = H2.Code_H INNER JOIN dbo.H_Groh G ON G.Code_Groh = H2.Code_Groh "
    End Function

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Hesab2.z_ID & "" = "" Then E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "") : Exit Sub
        If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
        If Val(txtCode.Text) = 0 Then E_Error.EmptyError(txtCode, "شماره سند", "") : Exit Sub
        If txtSharh.Text = "" Then E_Error.EmptyError(txtSharh, "شرح سند", "") : Exit Sub
        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub
        If Frm_HS_Close.Close_Sanad(Me, Sod_Join(), " AND G.Noe_Taraz in (3,4) ", Val(txtCode.Text), Z_Date1.Text, txtSharh.Text, Z_Hesab2.z_ID, Val(Z_Sarfasl2.z_ID)) Then
            E_Error.MDL_MsgBox("سند سود و زيان با موفقيت صادر شد")
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
End Class
