Imports Xunit
Imports Sarresid

Public Class RestTests
    ' The cheques carried to the next period are those whose life has not ended: a passed, cashed,
    ' lost, bounced or cancelled cheque stays behind, every other issued or received state goes.
    <Fact>
    Public Sub Cheque_Transfer_Carries_Open_States_Only()
        Dim Ended As Integer() = {10, 11, 13, 14, 15, 111, 113, 114, 123, 124, 131, 133, 134}
        Dim Carried As New List(Of String)(Frm_K_Dore.Open_States(False).Split(","c))
        Carried.AddRange(Frm_K_Dore.Open_States(True).Split(","c))
        For Each N As Integer In [Enum].GetValues(GetType(Zen_Noe_Check))
            If N >= 30 AndAlso N < 100 Then Continue For ' cash and deposits are no cheques
            Assert.Equal(Not Ended.Contains(N), Carried.Contains(CStr(N)))
        Next
        ' What is closed here (BGN 10) is what is copied there, renumbered after its last voucher.
        Dim S As String() = Frm_K_Dore.Transfer_SQL("EHS_Maly_1_2")
        Assert.Contains(S, Function(x) x.StartsWith("Update K_Check_S Set BGN = 10"))
        Assert.Contains(S, Function(x) x.StartsWith("Insert Into EHS_Maly_1_2.dbo.K_SSanad") AndAlso x.Contains("Code_KS + @Base"))
    End Sub

    ' The import sheet's first line names the columns; blank lines are skipped and short lines padded.
    <Fact>
    Public Sub Import_Sheet_Reads_Header_And_Rows()
        Dim F As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(F, "Code_K,Name_K,Price" & vbCrLf & "1,قند,100" & vbCrLf & vbCrLf & "2,چاي" & vbCrLf, System.Text.Encoding.UTF8)
        Dim T As DataTable = frm_Import_Excell.Read_Sheet(F)
        IO.File.Delete(F)
        Assert.Equal("Price", T.Columns(2).ColumnName)
        Assert.Equal(2, T.Rows.Count)
        Assert.Equal("قند", T.Rows(0)("Name_K"))
        Assert.True(IsDBNull(T.Rows(1)("Price")) OrElse T.Rows(1)("Price") = "")
    End Sub
End Class
