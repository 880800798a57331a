Imports Sarresid

' Invoices: the line's unit, a new return's tax flag, the invoice's SMS. Goods and
' warehouse 5411 as InventoryJobsTests sets them up.
Public Class InvoiceTests
    ' Goods 5411 with a box of 12 (unit 55) in its units list: the line dialog offers the goods' own
    ' unit first, and the purchase line is kept in it with factor 1.
    <Fact>
    Public Sub Purchase_Line_Is_Kept_In_The_Goods_Own_Unit()
        InventoryJobsTests.Seed()
        InventoryJobsTests.Negative_Stock()
        StockJobsTests.Drop_Faktor(125411) : StockJobsTests.Drop_Faktor(115411) : StockJobsTests.Drop_Faktor(115412)
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_Vahed Where Code_VH = 55") = 0 Then Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(55,@p0)", "جعبه")
        Exec("Delete From A_Vahed_K Where Code_K = 5411")
        Exec("Insert Into A_Vahed_K(Code_K,Num_KVH,Code_VH,Zarib,Tolerans,BGN) Values(5411,12,55,12,0,1)")
        Dim First As String = Nothing
        Try
            Dim FK As New Frm_A_Faktor() With {.TableName = CInt(Zen_Noe_Faktor.F_Kharid)}
            FK.Show()
            FK.Z_S_Hesab.z_ID = "5402" : FK.txtCode.Text = "5411"
            On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                         S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = 10 : S.Price_Vahed.z_Price = 1000
                                         First = S.cmbVahed.Items(0).ToString
                                         S.CmdSave.PerformClick()
                                     End Sub)
            FK.CmdSNew.PerformClick()
            InventoryJobsTests.Save_With_Voucher(FK)
            FK.Close()
            ' A total of 24,000 typed (then Enter) for 2 boxes of 12 is 1,000 a piece: the line keeps 12,000 a box.
            Dim FB As New Frm_A_Faktor() With {.TableName = CInt(Zen_Noe_Faktor.F_Kharid)}
            FB.Show()
            FB.Z_S_Hesab.z_ID = "5402" : FB.txtCode.Text = "5412"
            On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                         S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.cmbVahed.SelectedIndex = 1 : S.txtNUM.Text = 2
                                         S.Price_Jame.Text = "24000"
                                         GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S.Price_Jame, {New KeyPressEventArgs(ChrW(13))})
                                         S.CmdSave.PerformClick()
                                     End Sub)
            FB.CmdSNew.PerformClick()
            InventoryJobsTests.Save_With_Voucher(FB)
            FB.Close()
        Finally
            Exec("Delete From A_Vahed_K Where Code_K = 5411")
        End Try
        Assert.Equal("عدد", First)
        Assert.Equal("54|1", E_Data.Find_Data(Nothing, "Select cast(Code_VH as varchar(5)) + '|' + cast(cast(Zarib as int) as varchar(5)) From A_Faktor_DTL Where Code_F = 115411") & "")
        Assert.Equal("55|12|12000", E_Data.Find_Data(Nothing, "Select cast(Code_VH as varchar(5)) + '|' + cast(cast(Zarib as int) as varchar(5)) + '|' + cast(cast(Price as int) as varchar(9)) From A_Faktor_DTL Where Code_F = 115412") & "")
    End Sub

    ' With a tax of 9 percent set, a purchase saved without tax gets a return without tax: 2 x 1,000
    ' goes back for 2,000, with no tax line in its voucher.
    <Fact>
    Public Sub New_Return_Keeps_Its_Invoice_Untaxed()
        InventoryJobsTests.Seed()
        InventoryJobsTests.Negative_Stock()
        StockJobsTests.Drop_Faktor(125411) : StockJobsTests.Drop_Faktor(115411)
        Exec("Update A_Setting Set Darsad_Mal = 9, Darsad_Avarez = 0, Code_H_Mal = @p0, Code_H_Avarez = @p0", "5403")
        Try
            Dim FK As Frm_A_Faktor = InventoryJobsTests.Invoice(Zen_Noe_Faktor.F_Kharid, 10)
            FK.CHB_Mal.Checked = False
            InventoryJobsTests.Save_With_Voucher(FK)
            FK.Close()
            InventoryJobsTests.Return_Of(Zen_Noe_Faktor.F_K_Barghasht, 115411, 2)
        Finally
            Exec("Update A_Setting Set Darsad_Mal = 0")
        End Try
        Assert.Equal("0", Val(E_Data.Find_Data(Nothing, "Select Price_Mal From A_Faktor Where Code_F = 115411")).ToString)
        Assert.Equal("2000", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From A_Faktor Where Code_F = 125411")).ToString)
        Assert.Equal(0, Val(E_Data.Find_Data(Nothing, "Select Count(*) From HS_SSanad Where Code_H = '5403' And Code_FA = 125411")))
    End Sub

    ' A sale to a heading with a mobile and SMS kind 1 sends it the invoice's message with the
    ' amount, the form's name, number and date and the balance; a pro-forma sends nothing.
    <Fact>
    Public Sub Sale_Sends_Its_Heading_The_Invoice_Message_And_A_Pro_Forma_Does_Not()
        InventoryJobsTests.Seed()
        InventoryJobsTests.Negative_Stock()
        StockJobsTests.Drop_Faktor(215411) : StockJobsTests.Drop_Faktor(205411)
        Exec("Delete From H_Sarfasl Where Code_SF = 5431")
        Exec("Insert Into H_Sarfasl (Code_SF,Name_SF,IS_SFM,LName_SF,Fame_SF,Mobile_SF,SF_SMS_Name,SF_SMS_Noe,Serial_SF) Values(5431,@p0,0,@p1,@p2,'09125431000',@p3,1,'')", "خريدار", "علي", "رضايي", "جناب آقای")
        Exec("Delete From H_Hesab Where Code_H = '5404'")
        Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values('5404',@p0,'5404','5404',1)", "حساب 5404")
        Exec("Insert Into H_Sarfasl_H(Code_SF,Code_H,HL) Values(5431,'5404','5404_5431')")
        ' The invoice messages kept after the one numbered Last, as the sent list shows them.
        Dim Sent = Function(Filter As String) As DataRow()
                       Using F As New ESH.SMS.frm_SMS_Recive_List(Sarresid.My.MyProject.Forms.MdiMainForm.Z_SMS1, False, MDL_SMS_Set_List(2))
                           Return CType(F.Controls.OfType(Of DataGridView).First.DataSource, DataTable).Select(Filter)
                       End Using
                   End Function
        Dim Last As Integer = Sent("").Select(Function(X) CInt(X("ID"))).DefaultIfEmpty.Max
        Dim Could As Boolean = ESH_User.z_User.User_SMS
        ESH_User.z_User.User_SMS = True
        Dim Date_F As String = Nothing
        Try
            For Each Noe As Zen_Noe_Faktor In {Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.F_F_PishFaktor}
                Dim FK As Frm_A_Faktor = InventoryJobsTests.Invoice(Noe, 2)
                FK.Z_S_Hesab.z_ID = "5404" : FK.Z_S_Sarfasl.z_ID = 5431
                Date_F = FK.Z_Date1.Text
                If Noe = Zen_Noe_Faktor.F_Forosh Then InventoryJobsTests.Save_With_Voucher(FK) Else FK.CmdSave.PerformClick()
                FK.Close()
            Next
        Finally
            ESH_User.z_User.User_SMS = Could
        End Try
        Assert.Empty(Sent("Code_CRM = 205411 And ID > " & Last))
        Dim R As DataRow = Sent("Code_CRM = 215411 And ID > " & Last).Single
        Assert.Equal("09125431000", R("Mobile"))
        Assert.Equal("جناب آقای علي رضايي" & vbCrLf & "مبلغ 2000 ریال طي فاكتور فروش به شماره 5411 مورخ " & Date_F & " به حساب شما منظور گرديد" & vbCrLf &
                     "مانده حساب شما 2000 ریال بدهكار می باشد" & vbCrLf & Company_Name, R("Matn"))
    End Sub
End Class
