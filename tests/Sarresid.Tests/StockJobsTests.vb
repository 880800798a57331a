Imports Sarresid

' The stock jobs that the update scripts of Frm_ST_Load serve (issue 18), from the main window's menus:
' goods 5801 and 5802 in warehouses 5801 and 5802, 10 of goods 5801 bought into warehouse 5801.
Public Class StockJobsTests
    Private Shared ReadOnly Property Mdi As MdiMainForm
        Get
            Return Sarresid.My.MyProject.Forms.MdiMainForm
        End Get
    End Property

    ' The accounts, unit, kind, keeper and group the definitions point at (as InventoryJobsTests sets
    ' them up), the warehouses and goods through their forms, and the purchase of 10.
    Private Shared Sub Seed()
        Behind_Lock.Open()
        With ESH_User.z_User
            .User_New = True : .User_Edit = True : .User_Delete = True : .Level_User = ESH.Public.User.ZS_User_Levle.zAdmin
            .Code_User = Val(E_Data.Find_Data(Nothing, "Select Min(Code_User) From User_Setting"))
            .Sanad_New = True : .Sanad_Edit = True : .Sanad_Delete = True : .Sanad_View = True
        End With
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_Setting") = 0 Then
            Dim S As New Frm_A_Setting
            S.Show() : S.Close()
        End If
        Exec("Update A_Setting Set Len_Kala = 0, Is_Mojody = 1, Noe_Price = 1")
        Mdls_Anbar.MDL_A_FSetting() : Mdls_Anbar.A_Is_Editble = True
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Kala Where Code_K = 5802") > 0 Then Exit Sub
        For Each H As String In {"5801", "5802", "5803"}
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
        Next
        Exec("Insert Into A_T_Person(Code_AP,Name_AP,Code_H_K,Code_H_F,BGN,Code_User) Values(5801,'شخص 5801','5802','5802',1,@p0)", ESH_User.z_User.Code_User)
        Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(58,'عدد')")
        Exec("Insert Into A_T_Kaka_Noe(Code_A_KNoe,Name_A_KNoe) Values(58,'كالا')")
        Exec("Insert Into A_Masol(Code_A_Masol,Name_A_Masol) Values(58,'مسئول')")
        Exec("Insert Into A_T_Hesab(Code_AT,Name_AT,Noe_AT,Code_H_MJ,Code_H_F,BGN,Code_H_BK,Code_H_BF,Code_H_Baha) Values(58,'كالا 58',0,'5801','5801',1,'5801','5801','5803')")
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Groh Where Code_A_Groh = 0") = 0 Then Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(0,'گروهها',0,'0-0')")
        Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(58,'گروه 58',0,'0-58')")
        For Each C As Integer In {5801, 5802}
            Dim F As New Frm_A_T_Anbar
            F.Show()
            F.txtCode.Text = C : F.txtName.Text = "انبار " & C : F.Z_Select1.z_ID = 58
            F.CmdSave.PerformClick()
            F.Close()
            Dim K As New Frm_A_T_Kala(58)
            K.Show()
            K.txtCode.Text = C : K.txtName.Text = "كالا " & C
            K.Z_S_Vahed.z_ID = 58 : K.Z_S_Hesab.z_ID = 58 : K.Z_S_Noe.z_ID = 58
            K.CmdSave.PerformClick()
            K.Close()
        Next
        For Each Noe As Zen_Noe_Faktor In {Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.F_Forosh}
            Dim FK As New Frm_A_Faktor() With {.TableName = CInt(Noe)}
            FK.Show()
            FK.Z_S_Hesab.z_ID = "5802"
            Line(FK, "5801", 5801, If(Noe = Zen_Noe_Faktor.F_Kharid, 10, 3), 1000)
            Save(FK)
            FK.Close()
        Next
        Assert.True(Stock(5801, 5801) = 7, E_Error.Last_Message)
    End Sub

    Private Shared Function Stock(ByVal Code_K As Integer, ByVal Code_AN As Integer) As Double
        Return Val(E_Data.Find_Data(Nothing, "Select dbo.A_Mojody(" & Code_K & "," & Code_AN & ",0,'')") & "")
    End Function

    ' A line through the invoice's own line dialog (Frm_A_F_Sabt); a price of 0 keeps the one it proposes.
    Private Shared Sub Line(ByVal FK As Frm_A_Faktor, ByVal Code As String, ByVal Kala As Integer, ByVal Num As Integer, ByVal Price As Long, Optional ByRef Proposed As Long = 0)
        Dim P As Long
        FK.txtCode.Text = Code
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = Kala : S.txtNUM.Text = Num
                                     P = S.Price_Vahed.z_Price
                                     If Price > 0 Then S.Price_Vahed.z_Price = Price
                                     S.CmdSave.PerformClick()
                                 End Sub)
        FK.CmdSNew.PerformClick()
        Proposed = P
    End Sub
    ' Saves the invoice, accepting the voucher it proposes.
    Private Shared Sub Save(ByVal FK As Frm_A_Faktor)
        On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
        FK.CmdSave.PerformClick()
    End Sub
    ' Runs Act on the dialog of type T that the menu item opens.
    Private Shared Sub Menu(Of T As Form)(ByVal Item As ToolStripMenuItem, ByVal Act As Action(Of T))
        On_Modal(Of T)(Act)
        Item.PerformClick()
    End Sub
    Private Shared Sub Drop_Faktor(ByVal Code_F As Long)
        Exec("Delete From HS_SSanad Where Code_FA = @p0", Code_F)
        Exec("Delete From A_Faktor_DTL Where Code_F = @p0", Code_F)
        Exec("Delete From A_Faktor Where Code_F = @p0", Code_F)
    End Sub

    ' Pricing, sale, edit and delete: the line of a new sale proposes the price that the pricing form
    ' gave (Get_A_Price); the sale takes its goods out of the stock (A_Mojody), and its edit, with a line
    ' deleted, gives them back.
    <Fact>
    Public Sub Sale_Takes_The_Priced_Goods_And_Its_Edit_Deletes_A_Line()
        Seed()
        Drop_Faktor(215802)
        Exec("Delete From A_Price_List Where Code_K = 5801")
        Menu(Of Frm_MSH)(Mdi.Mt_A_Price, Sub(L)
                                             On_Modal(Of Frm_A_Price)(Sub(P)
                                                                          P.Z_S_Kala.z_ID = 5801 : P.txt_Price_1.z_Price = 2500 : P.Z_Date2.Text = "1405/12/29"
                                                                          P.CmdSave.PerformClick()
                                                                      End Sub)
                                             L.CmdNew.PerformClick()
                                         End Sub)
        Dim Proposed As Long
        Try
            Menu(Of Frm_A_Faktor)(Mdi.Mt_A_F_Forosh, Sub(FK)
                                                         FK.Z_S_Hesab.z_ID = "5802"
                                                         Line(FK, "5802", 5801, 2, 0, Proposed)
                                                         Line(FK, "5802", 5801, 1, 0)
                                                         Save(FK)
                                                     End Sub)
            Assert.Equal(2500, Proposed)
            Assert.Equal(4, Stock(5801, 5801))
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_F_Forosh_Edit, Sub(L)
                                                           L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 215802).Cells(0)
                                                           On_Modal(Of Frm_A_Faktor)(Sub(FE)
                                                                                         FE.DGW.CurrentCell = FE.DGW.Rows(1).Cells(1)
                                                                                         E_Error.Answer = MsgBoxResult.Yes
                                                                                         FE.CmdSDelete.PerformClick()
                                                                                         E_Error.Answer = MsgBoxResult.Ok
                                                                                         Save(FE)
                                                                                     End Sub)
                                                           L.CmdEdit.PerformClick()
                                                       End Sub)
            Assert.Equal("5000", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From A_Faktor Where Code_F = 215802")).ToString)
            Assert.Equal(5, Stock(5801, 5801))
        Finally
            Drop_Faktor(215802)
            Exec("Delete From A_Price_List Where Code_K = 5801")
        End Try
    End Sub

    ' A sale of more than the stock, where the settings refuse negative stock, shows the program's message
    ' and keeps no line.
    <Fact>
    Public Sub Sale_Of_More_Than_The_Stock_Is_Refused()
        Seed()
        Dim Msg As String = Nothing, Rows As Integer = -1
        Exec("Update A_Setting Set Is_Mojody = 0") : Mdls_Anbar.MDL_A_FSetting()
        Try
            Menu(Of Frm_A_Faktor)(Mdi.Mt_A_F_Forosh, Sub(FK)
                                                         FK.txtCode.Text = "5803"
                                                         On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                      S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = "8" : S.Price_Vahed.z_Price = 1000
                                                                                      S.CmdSave.PerformClick()
                                                                                      Msg = E_Error.Last_Message
                                                                                  End Sub)
                                                         FK.CmdSNew.PerformClick()
                                                         Rows = FK.DGW.RowCount
                                                     End Sub)
        Finally
            Exec("Update A_Setting Set Is_Mojody = 1") : Mdls_Anbar.MDL_A_FSetting()
        End Try
        Assert.Contains("موجودي كالاي 5801", Msg)
        Assert.Equal(0, Rows)
    End Sub

    ' Warehouse issue (51) from its list: 2 of goods 5801 to person 5801 leave 5.
    <Fact>
    Public Sub Warehouse_Issue_Takes_Its_Goods_Out()
        Seed()
        Drop_Faktor(515801)
        Try
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_H_Forosh, Sub(L)
                                                      On_Modal(Of Frm_A_Havale)(Sub(H)
                                                                                    H.txtCode.Text = "5801" : H.Z_Person.z_ID = 5801
                                                                                    On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                                                 S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = "2"
                                                                                                                 S.CmdSave.PerformClick()
                                                                                                             End Sub)
                                                                                    H.CmdSNew.PerformClick()
                                                                                    H.CmdSave.PerformClick()
                                                                                End Sub)
                                                      L.CmdNew.PerformClick()
                                                  End Sub)
            Assert.True(Stock(5801, 5801) = 5, E_Error.Last_Message)
        Finally
            Drop_Faktor(515801)
        End Try
    End Sub

    ' Sales return from its list: the sale is picked first, then 1 of its line comes back: 8 are there.
    <Fact>
    Public Sub Sales_Return_Brings_Back_Part_Of_The_Sale()
        Seed()
        Drop_Faktor(225801)
        Try
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_B_Forosh, Sub(L)
                                                      On_Modal(Of Frm_A_MSH)(Sub(P)
                                                                                 P.DGW.CurrentCell = P.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 215801).Cells(0)
                                                                                 P.CmdSelect.PerformClick()
                                                                                 On_Modal(Of Frm_A_Faktor)(Sub(BK)
                                                                                                               BK.txtCode.Text = "5801"
                                                                                                               On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                                                                            Mdls_Anbar.A_Code_FF = Val(E_Data.Find_Data(Nothing, "Select Min(ID_FF) From A_Faktor_DTL Where Code_F = 215801"))
                                                                                                                                            S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = "1" : S.Price_Vahed.z_Price = 1000
                                                                                                                                            S.CmdSave.PerformClick()
                                                                                                                                        End Sub)
                                                                                                               BK.CmdSNew.PerformClick()
                                                                                                               Save(BK)
                                                                                                           End Sub)
                                                                             End Sub)
                                                      L.CmdNew.PerformClick()
                                                  End Sub)
            Assert.True(Stock(5801, 5801) = 8, E_Error.Last_Message)
            Assert.Equal("215801", E_Data.Find_Data(Nothing, "Select Code_F_B From A_Faktor Where Code_F = 225801") & "")
        Finally
            Drop_Faktor(225801)
        End Try
    End Sub

    ' A production slip from its list with its lines entered by hand: Noe 30 makes the header's goods
    ' from the lines' goods, part production (31) makes the lines' goods, at their price, from the header's.
    Private Shared Sub Production(ByVal Item As ToolStripMenuItem, ByVal Head_AN As Integer, ByVal Head_K As Integer, ByVal Head_Num As Integer, ByVal Line_AN As Integer, ByVal Line_K As Integer, ByVal Line_Num As Integer)
        Exec("Delete From A_Tolid_DTL Where Code_T = 5801") : Exec("Delete From A_Tolid Where Code_T = 5801")
        Menu(Of Frm_A_MSH)(Item, Sub(L)
                                     On_Modal(Of Frm_A_Tolid)(Sub(T)
                                                                  T.txtCode.Text = "5801" : T.Z_S_Anbar.z_ID = Head_AN : T.Z_S_Kala.z_ID = Head_K : T.txtNUM.Text = Head_Num
                                                                  On_Modal(Of Frm_A_Tolid_Sabt)(Sub(S)
                                                                                                   S.Z_S_Anbar.z_ID = Line_AN : S.Z_S_Kala.z_ID = Line_K : S.txtNUM.Text = Line_Num : S.Price_Vahed.z_Price = 500
                                                                                                   S.CmdSave.PerformClick()
                                                                                               End Sub)
                                                                  T.CmdSNew.PerformClick()
                                                                  T.CmdSave.PerformClick()
                                                              End Sub)
                                     L.CmdNew.PerformClick()
                                 End Sub)
    End Sub
    <Fact>
    Public Sub Production_And_Part_Production_Move_Their_Goods()
        Seed()
        Try
            Production(Mdi.Mt_A_F_Tolid, 5802, 5802, 2, 5801, 5801, 4)
            Assert.True(Stock(5801, 5801) = 3 AndAlso Stock(5802, 5802) = 2, E_Error.Last_Message)
            ' The line's stock is asked of the goods made as well; a person answers that it is saved.
            E_Error.Answer = MsgBoxResult.Yes
            Production(Mdi.Mt_A_F_Tolid_Riz, 5801, 5801, 1, 5802, 5802, 5)
            Assert.True(Stock(5801, 5801) = 6 AndAlso Stock(5802, 5802) = 5, E_Error.Last_Message)
        Finally
            E_Error.Answer = MsgBoxResult.Ok
            Exec("Delete From A_Tolid_DTL Where Code_T = 5801") : Exec("Delete From A_Tolid Where Code_T = 5801")
        End Try
    End Sub
End Class
