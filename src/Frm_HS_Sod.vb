''' <summary>
''' The profit-and-loss voucher: closes the balances of the profit-and-loss groups (H_Groh
''' Noe_Taraz 3 income, 4 expense, by the first-level account as Frm_HS_Dore finds a group) into
''' the chosen account, through Frm_HS_Close_Base.Close_Sanad.
''' </summary>
Public Class Frm_HS_Sod
    Inherits Frm_HS_Close_Base

    Public Sub New()
        Name = "Frm_HS_Sod"
        Text = "سند سود و زيان"
        txtSharh.Text = "سند سود و زيان"
    End Sub

    Public Shared Function Sod_Join() As String
        Return " INNER JOIN dbo.H_Hesab H2 ON Left(SS.Code_H," & Mdls_Hesab.H_Sath(0).Len_Sath & ") = H2.Code_H INNER JOIN dbo.H_Groh G ON G.Code_Groh = H2.Code_Groh "
    End Function

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Save(Sod_Join(), " AND G.Noe_Taraz in (3,4) ", "سند سود و زيان با موفقيت صادر شد")
    End Sub
End Class
