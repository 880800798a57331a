Imports Sarresid.Mdls_Sanad

''' <summary>
''' Profit and loss: the accounts of one level whose group is a profit-and-loss group (H_Groh
''' Noe_Taraz 3 income, 4 expense, read through dbo.H_Noe_G_Taraz) with their balances over the
''' final vouchers; each line counts under its parent accounts, as in the trial balance.
''' Frm_HS_Prv shows it with the net profit (sum of credits less sum of debits).
''' </summary>
Public Class Frm_HS_G_Sod
    Inherits Frm_HS_G_Base

    Public Sub New()
        InitializeComponent()
        For x As Integer = 0 To Mdls_Hesab.H_Sath.Length - 1
            CMB_Sath.Items.Add(Mdls_Hesab.H_Sath(x).Name_Sath)
        Next
        If CMB_Sath.Items.Count > 0 Then CMB_Sath.SelectedIndex = 0
    End Sub

    Public Shared Function Sod_SQL(ByVal Code_Sath As Integer, ByVal xWhere As String) As String
        Return " AS Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as radif,H.Code_H,H.Code_Sath,H.Name_H" _
            & ",Case dbo.H_Noe_G_Taraz(H.Code_H) When '3' Then 'درآمد' Else 'هزينه' End as Noe" _
            & ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS Bed,dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS Bes" _
            & " FROM (Select HS_SSanad.Code_H,HS_SSanad.Bed,HS_SSanad.Bes FROM dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON HS_Sanad.Code_S = HS_SSanad.Code_S Where 1=1 " & xWhere & ") AS Tr" _
            & " INNER JOIN dbo.H_Hesab AS H ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H))" _
            & " Where H.Code_Sath = " & Code_Sath & " AND dbo.H_Noe_G_Taraz(H.Code_H) in ('3','4')" _
            & " GROUP BY H.Code_H,H.Code_Sath,H.Name_H"
    End Function

    Private Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        If CMB_Sath.SelectedIndex < 0 Then Exit Sub
        Dim Code_Sath As Integer = Mdls_Hesab.H_Sath(CMB_Sath.SelectedIndex).Code_Sath
        Show_View("Tmp_HS_Trz_Pr_" & ID_SYS_TMP, Sod_SQL(Code_Sath, Range_Where()), Zen_Noe_HSG.zn_HSG_Sod, Me.Text, Code_Sath)
    End Sub
End Class
