Imports Sarresid.Mdls_Sanad

''' <summary>
''' The journal over the final vouchers (BGM > 2, as the trial balance takes them): every line, or
''' the sums per month, per voucher and first-level account, or per month and first-level account.
''' The rows go to the view Tmp_HS_Rozname_ that Frm_HS_Prv shows.
''' </summary>
Public Class Frm_HS_G_Rozname
    Public TableCode As Long
    Public TableName As String

    Public Sub New()
        InitializeComponent()
        Z_Date1.Text = Dore_S_Date
        Z_Date2.Text = Dore_E_Date
        CMB_Noe.SelectedIndex = 0
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>Voucher-number and date ranges on HS_Sanad, as the trial balance writes them.</summary>
    Public Shared Function Sanad_Where(ByVal S1 As Long, ByVal S2 As Long, ByVal D1 As String, ByVal D2 As String) As String
        Sanad_Where = " AND HS_Sanad.BGN = 1 AND HS_Sanad.BGM > 2 "
        If S2 > 0 Then Sanad_Where &= " AND HS_Sanad.Code_S Between " & S1 & " AND " & S2 & " "
        If D1 <> Nothing Then Sanad_Where &= " AND HS_Sanad.Date_S Between '" & Replace(D1, "'", "''") & "' AND '" & Replace(D2, "'", "''") & "' "
    End Function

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
        Dim S1, S2 As Long
        Dim D1, D2 As String
        If CHB_Sanad.Checked Then S1 = Val(txtSanad1.Text) : S2 = Val(txtSanad2.Text)
        If CHB_Date.Checked Then D1 = Z_Date1.Text : D2 = Z_Date2.Text
        Dim Noe As Zen_Noe_HSG() = {Zen_Noe_HSG.zn_HSG_Rozname, Zen_Noe_HSG.zn_HSG_Rozname_Mah, Zen_Noe_HSG.zn_HSG_Rozname_Kol, Zen_Noe_HSG.zn_HSG_Rozname_Kol_Mah}
        Dim S_Name As String = "Tmp_HS_Rozname_" & ID_SYS_TMP
        If Not E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing) Then Exit Sub
        If Not E_Data.Sql_Command(Me, " Create View " & S_Name & Rozname_SQL(CMB_Noe.SelectedIndex, Mdls_Hesab.H_Sath(0).Len_Sath, Sanad_Where(S1, S2, D1, D2)), True, "", Nothing) Then Exit Sub
        Mdl_HS_G_Taraz(Me, "", Noe(CMB_Noe.SelectedIndex), CMB_Noe.Text, 0, 0, IIf(D1 <> Nothing, "از تاريخ " & D1 & " تا " & D2, ""), Nothing, False, False, True, False, False, Nothing, -1)
        E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing)
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Sanad.CheckedChanged, CHB_Date.CheckedChanged
        txtSanad1.Enabled = CHB_Sanad.Checked
        txtSanad2.Enabled = CHB_Sanad.Checked
        Z_Date1.Enabled = CHB_Date.Checked
        Z_Date2.Enabled = CHB_Date.Checked
    End Sub
End Class
