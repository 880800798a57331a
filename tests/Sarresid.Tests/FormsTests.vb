Imports Xunit
Imports Sarresid

Public Class FormsTests
    ' The print preview totals amounts and quantities, never codes, kinds or row numbers.
    <Fact>
    Public Sub Preview_Sums_Amounts_Not_Codes()
        Dim T As New DataTable
        Dim Price = T.Columns.Add("Price", GetType(Long))
        Dim Code = T.Columns.Add("Code_Check", GetType(Long))
        Dim Noe = T.Columns.Add("Noe_K", GetType(Integer))
        Dim Name = T.Columns.Add("Name_K", GetType(String))
        Assert.True(Frm_Prv.IS_Sum_Column(Price))
        Assert.False(Frm_Prv.IS_Sum_Column(Code))
        Assert.False(Frm_Prv.IS_Sum_Column(Noe))
        Assert.False(Frm_Prv.IS_Sum_Column(Name))
    End Sub

    ' A cheque's history (kind 10) reads the treasury vouchers that name it; other kinds read the
    ' caller's view with the caller's sort.
    <Fact>
    Public Sub Preview_Source_By_Kind()
        Assert.Equal("Select * From K_Sanad  Where Code_Check = 7 Order By Date_KS,Code_KS", Frm_Prv.Report_SQL(10, " Where Code_Check = 7", ""))
        Assert.Equal("Select * From TMP_V  Order By Code_VC", Frm_Prv.Report_SQL(13, "TMP_V", " Order By Code_VC"))
    End Sub

    ' The cheque reminder keeps cheques due by today that are neither passed nor cancelled, issued
    ' (state n) and received (state 100 + n) alike.
    <Fact>
    Public Sub Alert_Keeps_Due_Open_Cheques()
        Dim T As New DataTable
        T.Columns.Add("Date_V", GetType(String))
        T.Columns.Add("Noe_K", GetType(Integer))
        T.Rows.Add("1402/01/10", 1)      ' due, open
        T.Rows.Add("1402/01/10", 11)     ' due, passed
        T.Rows.Add("1402/01/10", 115)    ' due, received and cancelled
        T.Rows.Add("1402/01/09", 110)    ' due, received and open
        T.Rows.Add("1402/02/01", 1)      ' not yet due
        Dim V As New DataView(T, Frm_K_Alert.Alert_Filter("1402/01/10"), "", DataViewRowState.CurrentRows)
        Assert.Equal(2, V.Count)
    End Sub
End Class
