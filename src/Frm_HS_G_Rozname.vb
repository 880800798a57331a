Imports Sarresid.Mdls_Sanad

''' <summary>
''' The journal over the final vouchers (BGM > 2, as the trial balance takes them): every line, or
''' the sums per month, per voucher and first-level account, or per month and first-level account.
''' The rows go to the view Tmp_HS_Rozname_ that Frm_HS_Prv shows.
''' </summary>
Public Class Frm_HS_G_Rozname
    Inherits Frm_HS_G_Base

    Public Sub New()
        InitializeComponent()
        CMB_Noe.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The view body for each kind (CMB_Noe): 0 lines, 1 month and account, 2 voucher and
    ''' first-level account, 3 month and first-level account. Len_Kol is the first level's code length.
    ''' </summary>
    Public Shared Function Rozname_SQL(ByVal Noe As Integer, ByVal Len_Kol As Integer, ByVal xWhere As String) As String
        Dim From As String = " FROM dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON HS_Sanad.Code_S = HS_SSanad.Code_S "
        Dim Kol As String = "Left(HS_SSanad.Code_H," & Len_Kol & ")"
        Dim Mah As String = "substring(HS_Sanad.Date_S,6,2)"
        Select Case Noe
            Case 0
                Return " AS Select ROW_NUMBER() OVER(ORDER BY HS_Sanad.Date_S,HS_Sanad.Code_S,HS_SSanad.ID_SS) as radif,HS_Sanad.Code_S,HS_Sanad.Date_S,HS_SSanad.Code_H,H.Name_H,HS_SSanad.Code_SF,HS_SSanad.Sharh,HS_SSanad.Bed,HS_SSanad.Bes,HS_SSanad.ID_SS" _
                    & From & " LEFT OUTER JOIN dbo.H_Hesab H ON H.Code_H = HS_SSanad.Code_H Where 1=1 " & xWhere
            Case 1
                Return " AS Select ROW_NUMBER() OVER(ORDER BY " & Mah & ",HS_SSanad.Code_H) as radif," & Mah & " as Mah,HS_SSanad.Code_H,Max(H.Name_H) as Name_H,Sum(HS_SSanad.Bed) as Bed,Sum(HS_SSanad.Bes) as Bes" _
                    & From & " LEFT OUTER JOIN dbo.H_Hesab H ON H.Code_H = HS_SSanad.Code_H Where 1=1 " & xWhere & " Group By " & Mah & ",HS_SSanad.Code_H"
            Case 2
                Return " AS Select ROW_NUMBER() OVER(ORDER BY HS_Sanad.Code_S," & Kol & ") as radif,HS_Sanad.Code_S,HS_Sanad.Date_S," & Kol & " as Code_H,Max(H.Name_H) as Name_H,Sum(HS_SSanad.Bed) as Bed,Sum(HS_SSanad.Bes) as Bes" _
                    & From & " LEFT OUTER JOIN dbo.H_Hesab H ON H.Code_H = " & Kol & " Where 1=1 " & xWhere & " Group By HS_Sanad.Code_S,HS_Sanad.Date_S," & Kol
            Case Else
                Return " AS Select ROW_NUMBER() OVER(ORDER BY " & Mah & "," & Kol & ") as radif," & Mah & " as Mah," & Kol & " as Code_H,Max(H.Name_H) as Name_H,Sum(HS_SSanad.Bed) as Bed,Sum(HS_SSanad.Bes) as Bes" _
                    & From & " LEFT OUTER JOIN dbo.H_Hesab H ON H.Code_H = " & Kol & " Where 1=1 " & xWhere & " Group By " & Mah & "," & Kol
        End Select
    End Function

    Private Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim Noe As Zen_Noe_HSG() = {Zen_Noe_HSG.zn_HSG_Rozname, Zen_Noe_HSG.zn_HSG_Rozname_Mah, Zen_Noe_HSG.zn_HSG_Rozname_Kol, Zen_Noe_HSG.zn_HSG_Rozname_Kol_Mah}
        Show_View("Tmp_HS_Rozname_" & ID_SYS_TMP, Rozname_SQL(CMB_Noe.SelectedIndex, Mdls_Hesab.H_Sath(0).Len_Sath, Range_Where()), Noe(CMB_Noe.SelectedIndex), CMB_Noe.Text, -1)
    End Sub
End Class
