Imports Sarresid.Mdls_Sanad

''' <summary>
''' Profit and loss: the accounts of one level whose group is a profit-and-loss group (H_Groh
''' Noe_Taraz 3 income, 4 expense, read through dbo.H_Noe_G_Taraz) with their balances over the
''' final vouchers; each line counts under its parent accounts, as in the trial balance.
''' Frm_HS_Prv shows it with the net profit (sum of credits less sum of debits).
''' </summary>
Public Class Frm_HS_G_Sod
    Public TableCode As Long
    Public TableName As String

    Public Sub New()
        InitializeComponent()
        Z_Date1.Text = Dore_S_Date
        Z_Date2.Text = Dore_E_Date
        For x As Integer = 0 To Mdls_Hesab.H_Sath.Length - 1
            CMB_Sath.Items.Add(Mdls_Hesab.H_Sath(x).Name_Sath)
        Next
        If CMB_Sath.Items.Count > 0 Then CMB_Sath.SelectedIndex = 0
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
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
        Dim S1, S2 As Long
        Dim D1, D2 As String
        If CHB_Sanad.Checked Then S1 = Val(txtSanad1.Text) : S2 = Val(txtSanad2.Text)
        If CHB_Date.Checked Then D1 = Z_Date1.Text : D2 = Z_Date2.Text
        Dim Code_Sath As Integer = Mdls_Hesab.H_Sath(CMB_Sath.SelectedIndex).Code_Sath
        Dim S_Name As String = "Tmp_HS_Trz_Pr_" & ID_SYS_TMP
        If Not E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing) Then Exit Sub
        If Not E_Data.Sql_Command(Me, " Create View " & S_Name & Sod_SQL(Code_Sath, Frm_HS_G_Rozname.Sanad_Where(S1, S2, D1, D2)), True, "", Nothing) Then Exit Sub
        Mdl_HS_G_Taraz(Me, "", Zen_Noe_HSG.zn_HSG_Sod, Me.Text, 0, 0, IIf(D1 <> Nothing, "از تاريخ " & D1 & " تا " & D2, ""), Nothing, False, False, True, False, False, Nothing, Code_Sath)
        E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing)
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Sanad.CheckedChanged, CHB_Date.CheckedChanged
        txtSanad1.Enabled = CHB_Sanad.Checked
        txtSanad2.Enabled = CHB_Sanad.Checked
        Z_Date1.Enabled = CHB_Date.Checked
        Z_Date2.Enabled = CHB_Date.Checked
    End Sub
End Class
