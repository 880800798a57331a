Imports Sarresid

' The rules of the accounting forms, through the forms' own shared functions.
Public Class AccountingFormsTests

    ''' <summary>
    ''' Builds a table from a comma list of names. Columns named Code_H…, Tashkhis, Name_H or Sanad
    ''' hold strings, and all others hold Double, so Code_SF and Mande are numeric. Each row array
    ''' must follow the column order, and integer literals are stored as Double.
    ''' </summary>
    Private Shared Function Table(ByVal Cols As String, ParamArray Rows As Object()()) As DataTable
        Dim T As New DataTable
        For Each C As String In Split(Cols, ",")
            T.Columns.Add(C, If(C.StartsWith("Code_H") Or C = "Tashkhis" Or C = "Name_H" Or C = "Sanad", GetType(String), GetType(Double)))
        Next
        For Each R As Object() In Rows
            T.Rows.Add(R)
        Next
        Return T
    End Function

    <Fact>
    Public Sub Ledger_Running_Balance_Starts_From_Prior_Balance()
        ' Debit minus credit runs 100, then 100 - 250 = -150, then -150 + 150 = 0. The test
        ' expects the second row to show 150 with the credit marker, and the third row, at zero,
        ' to show "-".
        Dim T As DataTable = Table("Bed,Bes,Mande,Tashkhis", New Object() {100, 0, 0, ""}, New Object() {0, 250, 0, ""}, New Object() {150, 0, 0, ""})
        Frm_HS_Prv.Daftar_Mande(T)
        Assert.Equal(150.0, T.Rows(1)("Mande"))
        Assert.Equal("بس", T.Rows(1)("Tashkhis"))
        Assert.Equal("-", T.Rows(2)("Tashkhis"))
    End Sub

    <Fact>
    Public Sub Trial_Balance_Sum_Counts_Each_Line_Once()
        ' 11 and 1102 repeat the lines of 1: only the rows with no listed parent are summed.
        Dim T As DataTable = Table("Code_H,Name_H,Bed,Bes", New Object() {"1", "a", 100, 0}, New Object() {"11", "b", 100, 0}, New Object() {"1102", "c", 100, 0}, New Object() {"2", "d", 0, 100})
        Dim S As DataRow = Frm_HS_Prv.Sum_Row(T, True)
        Assert.Equal(100.0, S("Bed"))
        Assert.Equal(100.0, S("Bes"))
        ' With False every row is added, so the Bed total is 100 + 100 + 100 = 300. With True only
        ' "1" and "2" count, which gives 100 and 100.
        Assert.Equal(300.0, Frm_HS_Prv.Sum_Row(Table("Code_H,Name_H,Bed,Bes", New Object() {"1", "a", 100, 0}, New Object() {"11", "b", 100, 0}, New Object() {"1102", "c", 100, 0}), False)("Bed"))
    End Sub

    <Fact>
    Public Sub Account_Parent_Is_Longest_Listed_Prefix()
        ' "1", "11" and "1102" all prefix "110203", and "12" does not, so the longest one wins. A
        ' code with no listed prefix gives Nothing.
        Assert.Equal("1102", Frm_H_Hesab.Parent_Code("110203", New String() {"1", "11", "1102", "12"}))
        Assert.Null(Frm_H_Hesab.Parent_Code("2", New String() {"1", "11"}))
    End Sub

    <Fact>
    Public Sub Tree_Node_Balance_And_Selection_Query()
        Dim T As DataTable = Table("Code_H,Code_SF,Mande", New Object() {"1101", 5, 300}, New Object() {"1102", DBNull.Value, -100}, New Object() {"2101", 5, -50})
        ' A plain key matches codes by their start, so "11" takes 1101 and 1102: 300 - 100 = 200.
        ' "|5" takes detail account 5: 300 - 50 = 250. "1101|5" needs both, which leaves only 300.
        ' The row whose Code_SF is DBNull never matches the detail account.
        Assert.Equal(200.0, Frm_HS_G_Tree.Node_Mande("11", T))
        Assert.Equal(250.0, Frm_HS_G_Tree.Node_Mande("|5", T))
        Assert.Equal(300.0, Frm_HS_G_Tree.Node_Mande("1101|5", T))
        Assert.Equal("Select Code_H From H_Hesab Where Code_H Like '11%' OR Code_H Like '2%'", Frm_HS_G_Tree.Costum_SQL(Mdls_Sanad.Zen_Noe_Tree.xHesab, New List(Of String) From {"11", "2"}))
    End Sub

    <Fact>
    Public Sub Ledger_Kind_Follows_Account_And_Detail_Account()
        ' With no account and no detail account there is nothing to show. An account code filters
        ' on its leading characters, and a detail account alone switches to the detail-account
        ' ledger kind.
        Assert.Null(Frm_HS_G_Daftar.Daftar_Args("", 0, 0, 0, Nothing, Nothing))
        Dim A As Object() = Frm_HS_G_Daftar.Daftar_Args("11", 7, 0, 0, Nothing, Nothing)
        Assert.Equal(Mdls_Sanad.Zen_Noe_HSG.zn_HSG_Daftar_HS, A(1))
        Assert.Equal(" AND Left(HS_SSanad.Code_H,2) = '11' AND HS_SSanad.Code_SF = 7", A(0))
        Assert.Equal(Mdls_Sanad.Zen_Noe_HSG.zn_HSG_Daftar_SF, Frm_HS_G_Daftar.Daftar_Args("", 7, 0, 0, Nothing, Nothing)(1))
    End Sub

    <Fact>
    Public Sub Detail_Account_List_Of_An_Account_Keeps_Its_Links()
        Dim SF As New DataTable
        SF.Columns.Add("Code_SF", GetType(Long)) : SF.Columns.Add("Name_SF")
        SF.Rows.Add(1, "Ali") : SF.Rows.Add(2, "Reza")
        Dim L As New DataTable
        L.Columns.Add("Code_H") : L.Columns.Add("Code_SF", GetType(Long))
        L.Rows.Add("1101", 2)
        ' Only the detail accounts linked to account 1101 are kept, here code 2 alone. An empty
        ' account code keeps both rows.
        Assert.Equal(2L, Frm_H_Sarfasl.Sarfasl_List(SF, L, "1101", "").Rows(0)("Code_SF"))
        Assert.Equal(1, Frm_H_Sarfasl.Sarfasl_List(SF, L, "1101", "").Rows.Count)
        Assert.Equal(2, Frm_H_Sarfasl.Sarfasl_List(SF, L, "", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub Import_Refuses_Unbalanced_Vouchers()
        ' The temporary file is read before it is deleted. Voucher 1 balances at 500 against 500,
        ' and voucher 2 has 300 against 200, so only "2" is reported. The header line is not
        ' counted among the four rows.
        Dim F As String = System.IO.Path.GetTempFileName
        System.IO.File.WriteAllText(F, "Sanad,Date,Sharh_S,Code_H,Code_SF,Sharh,Bed,Bes" & vbCrLf &
            "1,1400/01/05,a,1101,,x,500,0" & vbCrLf & "1,1400/01/05,a,2101,,x,0,500" & vbCrLf &
            "2,1400/01/06,b,1101,,y,300,0" & vbCrLf & "2,1400/01/06,b,2101,,y,0,200" & vbCrLf)
        Dim T As DataTable = frm_HS_Import_Excell.Read_Sheet(F)
        System.IO.File.Delete(F)
        Assert.Equal(4, T.Rows.Count)
        Assert.Equal(New List(Of String) From {"2"}, frm_HS_Import_Excell.Not_Balanced(T))
    End Sub
End Class
