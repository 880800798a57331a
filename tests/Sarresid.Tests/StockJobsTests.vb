' Runs the inventory jobs end to end through the main window's menus and the forms they open, then
' checks the database: stock through dbo.A_Mojody, invoice totals and voucher lines through direct
' queries. Each test calls Seed first, and Seed builds the shared fixture only once. Tests that
' switch Is_Mojody to 0 put it back in a Finally block, and tests delete the documents they create
' by code, so the fixture's 7 left holds for the next test. In every nested lambda, the action for
' a dialog is handed to On_Modal, or to Menu, before the click that opens that dialog. On_Prv and
' On_Print poll every 50 ms for report windows.
Imports Sarresid

' The stock jobs that the update scripts of Frm_ST_Load serve, from the main window's menus:
' goods 5801 and 5802 in warehouses 5801 and 5802, 10 of goods 5801 bought into warehouse 5801 and 3 sold.
Public Class StockJobsTests
    ''' <summary>
    ''' Read from the project's Forms collection on each use rather than kept, so it always names
    ''' the main window that is current at the time of the click.
    ''' </summary>
    Private Shared ReadOnly Property Mdi As MdiMainForm
        Get
            Return Sarresid.My.MyProject.Forms.MdiMainForm
        End Get
    End Property

    ' The accounts, unit, kind, keeper and group the definitions point at (as InventoryJobsTests sets
    ' them up), the warehouses and goods through their forms, the purchase of 10 and the sale of 3: 7 left.
    Private Shared Sub Seed()
        Behind_Lock.Open()
        As_Admin()
        ' The Update below changes nothing if A_Setting has no row, so the settings form is opened
        ' and closed first to give it one.
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_Setting") = 0 Then
            Dim S As New Frm_A_Setting
            S.Show() : S.Close()
        End If
        ' Is_Mojody = 1 is the state the refusal tests switch away from and back to; every write
        ' to A_Setting in this file is followed by MDL_A_FSetting before any form reads the
        ' settings.
        Exec("Update A_Setting Set Len_Kala = 0, Is_Mojody = 1, Noe_Price = 1")
        Mdls_Anbar.MDL_A_FSetting() : Mdls_Anbar.A_Is_Editble = True
        ' Goods 5802 is the last record the loop at 544 saves, so finding it means the inserts
        ' below were already made; running them again would repeat their codes.
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Kala Where Code_K = 5802") > 0 Then Exit Sub
        ' Accounts 5801 to 5803 at level 1: 5801 is the account kind's main account, 5802 the
        ' purchase and invoice account, and 5803 the Code_H_Baha that the rial test sums at 991.
        For Each H As String In {"5801", "5802", "5803"}
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
        Next
        Exec("Update A_Setting Set Code_H_K = '5802'") ' the purchase account, which the carry-forward's invoice takes
        ' Person 5801 is the one the warehouse issue tests pick in Z_Person.
        Exec("Insert Into A_T_Person(Code_AP,Name_AP,Code_H_K,Code_H_F,BGN,Code_User) Values(5801,'شخص 5801','5802','5802',1,@p0)", ESH_User.z_User.Code_User)
        Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(58,'عدد')")
        Exec("Insert Into A_T_Kaka_Noe(Code_A_KNoe,Name_A_KNoe) Values(58,'كالا')")
        Exec("Insert Into A_Masol(Code_A_Masol,Name_A_Masol) Values(58,'مسئول')")
        Exec("Insert Into A_T_Hesab(Code_AT,Name_AT,Noe_AT,Code_H_MJ,Code_H_F,BGN,Code_H_BK,Code_H_BF,Code_H_Baha) Values(58,'كالا 58',0,'5801','5801',1,'5801','5801','5803')")
        ' The root group 0 is inserted only when absent, because another fixture may already have
        ' made it; group 58 hangs under it with NG '0-58'.
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Groh Where Code_A_Groh = 0") = 0 Then Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(0,'گروهها',0,'0-0')")
        Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(58,'گروه 58',0,'0-58')")
        ' Each warehouse and goods 5801 and 5802 is saved with account kind and group 58; goods
        ' 5802 comes last, which the guard at 532 depends on.
        For Each C As Integer In {5801, 5802}
            InventoryJobsTests.Save_Anbar(C, 58) : InventoryJobsTests.Save_Kala(C, 58)
        Next
        ' Typed as code 5801, the purchase and the sale are later looked up as 115801 and 215801,
        ' both for 1000 a piece against account 5802.
        For Each Noe As Zen_Noe_Faktor In {Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.F_Forosh}
            Dim FK As New Frm_A_Faktor() With {.TableName = CInt(Noe)}
            FK.Show()
            FK.Z_S_Hesab.z_ID = "5802"
            Line(FK, "5801", 5801, If(Noe = Zen_Noe_Faktor.F_Kharid, 10, 3), 1000)
            Save(FK)
            FK.Close()
        Next
        ' 10 bought less 3 sold leaves 7; the last error message is shown if the stock differs.
        Assert.True(Stock(5801, 5801) = 7, E_Error.Last_Message)
    End Sub

    Private Shared Function Stock(ByVal Code_K As Integer, ByVal Code_AN As Integer) As Double
        ' The trailing & "" turns a NULL result into an empty string, so Val gives 0 instead of
        ' failing.
        Return Val(E_Data.Find_Data(Nothing, "Select dbo.A_Mojody(" & Code_K & "," & Code_AN & ",0,'')") & "")
    End Function

    ' A line through the invoice's own line dialog (Frm_A_F_Sabt); a price of 0 keeps the one it proposes.
    Private Shared Sub Line(ByVal FK As Frm_A_Faktor, ByVal Code As String, ByVal Kala As Integer, ByVal Num As Integer, ByVal Price As Long, Optional ByRef Proposed As Long = 0)
        ' A VB lambda cannot use a ByRef parameter, so the proposed price is caught in this local
        ' and copied to Proposed after the dialog has run.
        Dim P As Long
        FK.txtCode.Text = Code
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = Kala : S.txtNUM.Text = Num
                                     ' Read before the price is overwritten, so Proposed holds
                                     ' what the dialog offered on its own.
                                     P = S.Price_Vahed.z_Price
                                     If Price > 0 Then S.Price_Vahed.z_Price = Price
                                     S.CmdSave.PerformClick()
                                 End Sub)
        ' This click opens the line dialog, where the action handed to On_Modal above fills and
        ' saves the line.
        FK.CmdSNew.PerformClick()
        Proposed = P
    End Sub
    ' Saves the invoice, accepting the voucher it proposes.
    Private Shared Sub Save(ByVal FK As Frm_A_Faktor)
        ' The invoice's save opens the voucher dialog, so its accepting click is set up before
        ' CmdSave is pressed.
        On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
        FK.CmdSave.PerformClick()
    End Sub
    ' Runs Act on the dialog of type T that the menu item opens.
    Private Shared Sub Menu(Of T As Form)(ByVal Item As ToolStripMenuItem, ByVal Act As Action(Of T))
        ' The action must be in place before the click, because the click does not return until
        ' the modal dialog closes.
        On_Modal(Of T)(Act)
        Item.PerformClick()
    End Sub
    Friend Shared Sub Drop_Faktor(ByVal Code_F As Long)
        ' Voucher lines and invoice lines that refer to the invoice go first, then the invoice
        ' itself; a code that is absent deletes nothing.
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
        ' A sale 215802 left over from an earlier run would take stock out and break the counts
        ' below.
        Drop_Faktor(215802)
        ' With the goods' price list empty, the only price the sale can propose is the one entered
        ' here.
        Exec("Delete From A_Price_List Where Code_K = 5801")
        ' The price list form's CmdNew opens the pricing dialog, which gives goods 5801 a first
        ' price of 2500 up to the end date typed.
        Menu(Of Frm_MSH)(Mdi.Mt_A_Price, Sub(L)
                                             On_Modal(Of Frm_A_Price)(Sub(P)
                                                                          P.Z_S_Kala.z_ID = 5801 : P.txt_Price_1.z_Price = 2500 : P.Z_Date2.Text = "1405/12/29"
                                                                          P.CmdSave.PerformClick()
                                                                      End Sub)
                                             L.CmdNew.PerformClick()
                                         End Sub)
        Dim Proposed As Long
        Try
            ' Typed as 5802, the sale is kept as 215802; two lines of 2 and 1 at the proposed 2500
            ' take 3 out, so 7 - 3 = 4.
            Menu(Of Frm_A_Faktor)(Mdi.Mt_A_F_Forosh, Sub(FK)
                                                         FK.Z_S_Hesab.z_ID = "5802"
                                                         Line(FK, "5802", 5801, 2, 0, Proposed)
                                                         Line(FK, "5802", 5801, 1, 0)
                                                         Save(FK)
                                                     End Sub)
            Assert.Equal(2500, Proposed)
            Assert.Equal(4, Stock(5801, 5801))
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_F_Forosh_Edit, Sub(L)
                                                           ' The list row of sale 215802 is made current, so
                                                           ' that CmdEdit opens that invoice.
                                                           L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 215802).Cells(0)
                                                           On_Modal(Of Frm_A_Faktor)(Sub(FE)
                                                                                         ' Rows(1) is the second line, the one of 1; deleting
                                                                                         ' it leaves the line of 2.
                                                                                         FE.DGW.CurrentCell = FE.DGW.Rows(1).Cells(1)
                                                                                         ' The delete asks for confirmation, so Yes is set
                                                                                         ' only around that click and then Ok is restored,
                                                                                         ' the value every Finally block in this file also
                                                                                         ' puts back.
                                                                                         E_Error.Answer = MsgBoxResult.Yes
                                                                                         FE.CmdSDelete.PerformClick()
                                                                                         E_Error.Answer = MsgBoxResult.Ok
                                                                                         Save(FE)
                                                                                     End Sub)
                                                           L.CmdEdit.PerformClick()
                                                       End Sub)
            ' After the edit, 2 x 2500 = 5000 remains, and the deleted line's 1 goes back to
            ' stock: 4 + 1 = 5.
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
        ' Rows starts at -1 and Msg at Nothing, so if the dialogs never open, both asserts fail
        ' rather than pass.
        Dim Msg As String = Nothing, Rows As Integer = -1
        Exec("Update A_Setting Set Is_Mojody = 0") : Mdls_Anbar.MDL_A_FSetting()
        Try
            Menu(Of Frm_A_Faktor)(Mdi.Mt_A_F_Forosh, Sub(FK)
                                                         FK.txtCode.Text = "5803"
                                                         On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                      ' 8 is one more than the 7 in warehouse 5801.
                                                                                      S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = "8" : S.Price_Vahed.z_Price = 1000
                                                                                      S.CmdSave.PerformClick()
                                                                                      ' Read inside the line dialog, right after its save,
                                                                                      ' so the message comes from the stock check of that
                                                                                      ' save.
                                                                                      Msg = E_Error.Last_Message
                                                                                  End Sub)
                                                         FK.CmdSNew.PerformClick()
                                                         ' A row count of 0 shows that the refused line never
                                                         ' reached the invoice grid.
                                                         Rows = FK.DGW.RowCount
                                                     End Sub)
        Finally
            Exec("Update A_Setting Set Is_Mojody = 1") : Mdls_Anbar.MDL_A_FSetting()
        End Try
        Assert.Contains("موجودي كالاي 5801", Msg)
        Assert.Equal(0, Rows)
    End Sub

    ' A transfer of 8 of the 7 in warehouse 5801, where the settings refuse negative stock, is refused;
    ' cut to 7 it is kept, and opened again (as the list opens it) and saved unchanged it is kept still.
    <Fact>
    Public Sub Transfer_Of_More_Than_The_Stock_Is_Refused()
        Seed()
        Dim Msg As String = Nothing
        Exec("Update A_Setting Set Is_Mojody = 0") : Mdls_Anbar.MDL_A_FSetting()
        Try
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_F_Anbar, Sub(L)
                                                     On_Modal(Of Frm_A_Tabdil)(Sub(T)
                                                                                   ' From warehouse 5801, which holds 7, to warehouse
                                                                                   ' 5802, which holds none.
                                                                                   T.txtCode.Text = "5801" : T.Z_S_Anbar1.z_ID = 5801 : T.Z_S_Anbar2.z_ID = 5802
                                                                                   On_Modal(Of Frm_A_Tabdil_Sabt)(Sub(S)
                                                                                                                     S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = "8"
                                                                                                                     S.CmdSave.PerformClick()
                                                                                                                 End Sub)
                                                                                   T.CmdSNew.PerformClick()
                                                                                   ' Cleared before the save, so Msg holds only what
                                                                                   ' the invoice save reports.
                                                                                   E_Error.Last_Message = ""
                                                                                   T.CmdSave.PerformClick()
                                                                                   Msg = E_Error.Last_Message
                                                                                   ' Set up before CmdSEdit, which opens the current
                                                                                   ' line again; the line is cut to 7 and the transfer
                                                                                   ' is saved once more.
                                                                                   On_Modal(Of Frm_A_Tabdil_Sabt)(Sub(S)
                                                                                                                     S.txtNUM.Text = "7"
                                                                                                                     S.CmdSave.PerformClick()
                                                                                                                 End Sub)
                                                                                   T.CmdSEdit.PerformClick()
                                                                                   T.CmdSave.PerformClick()
                                                                               End Sub)
                                                     L.CmdNew.PerformClick()
                                                 End Sub)
            Assert.Contains("موجودي كالاي 5801", Msg)
            ' All 7 have moved: warehouse 5801 has 0 and warehouse 5802 has 7.
            Assert.True(Stock(5801, 5801) = 0 AndAlso Stock(5801, 5802) = 7, E_Error.Last_Message)
            ' MDL_A_Edit_Faktor opens the transfer again as the list does; this action saves it
            ' unchanged, and the call must answer Yes.
            On_Modal(Of Frm_A_Tabdil)(Sub(T) T.CmdSave.PerformClick())
            Assert.True(Mdls_Anbar.MDL_A_Edit_Faktor(Mdi, 5801, Zen_Noe_Faktor.F_T_Tabdil) = DialogResult.Yes, E_Error.Last_Message)
        Finally
            Exec("Update A_Setting Set Is_Mojody = 1") : Mdls_Anbar.MDL_A_FSetting()
            ' The transfer's lines are deleted before its header, so the stock is back at 7 for
            ' the next test.
            Exec("Delete From A_Tabdil_DTL Where Code_TB = 5801") : Exec("Delete From A_Tabdil Where Code_TB = 5801")
        End Try
    End Sub

    ' Warehouse issue (51) from its list: 2 of goods 5801 to person 5801 leave 5.
    <Fact>
    Public Sub Warehouse_Issue_Takes_Its_Goods_Out()
        Seed()
        ' A warehouse issue typed as 5801 is kept as 515801; an issue left by an earlier run is
        ' dropped first.
        Drop_Faktor(515801)
        Try
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_H_Forosh, Sub(L)
                                                      On_Modal(Of Frm_A_Havale)(Sub(H)
                                                                                    H.txtCode.Text = "5801" : H.Z_Person.z_ID = 5801
                                                                                    On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                                                 ' No price is set on an issue line; 7 - 2 = 5.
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

    ' An issue slip of two lines, 4 and 3 of the 7 in the warehouse, where the settings refuse negative
    ' stock: the slip's stock check counts each line with the other one, and the slip is kept.
    <Fact>
    Public Sub Issue_Slip_Of_All_The_Stock_In_Two_Lines_Is_Kept()
        Seed()
        Drop_Faktor(515802)
        Exec("Update A_Setting Set Is_Mojody = 0") : Mdls_Anbar.MDL_A_FSetting()
        Try
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_H_Forosh, Sub(L)
                                                      On_Modal(Of Frm_A_Havale)(Sub(H)
                                                                                    H.txtCode.Text = "5802" : H.Z_Person.z_ID = 5801
                                                                                    ' Each pass sets up a fresh line dialog action
                                                                                    ' before its own CmdSNew; the lines of 4 and 3 add
                                                                                    ' up to the whole 7, so stock ends at 0.
                                                                                    For Each Num As String In {"4", "3"}
                                                                                        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                                                     S.Z_S_Anbar.z_ID = 5801 : S.Z_S_Kala.z_ID = 5801 : S.txtNUM.Text = Num
                                                                                                                     S.CmdSave.PerformClick()
                                                                                                                 End Sub)
                                                                                        H.CmdSNew.PerformClick()
                                                                                    Next
                                                                                    H.CmdSave.PerformClick()
                                                                                End Sub)
                                                      L.CmdNew.PerformClick()
                                                  End Sub)
            Assert.True(Stock(5801, 5801) = 0, E_Error.Last_Message)
        Finally
            Exec("Update A_Setting Set Is_Mojody = 1") : Mdls_Anbar.MDL_A_FSetting()
            Drop_Faktor(515802)
        End Try
    End Sub

    ' Sales return from its list: the sale is picked first, then 1 of its line comes back: 8 are there.
    <Fact>
    Public Sub Sales_Return_Brings_Back_Part_Of_The_Sale()
        Seed()
        Drop_Faktor(225801)
        Try
            ' The return list's CmdNew opens a picker of sales first; choosing sale 215801 and
            ' pressing CmdSelect opens the return invoice.
            Menu(Of Frm_A_MSH)(Mdi.Mt_A_B_Forosh, Sub(L)
                                                      On_Modal(Of Frm_A_MSH)(Sub(P)
                                                                                 P.DGW.CurrentCell = P.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 215801).Cells(0)
                                                                                 P.CmdSelect.PerformClick()
                                                                                 On_Modal(Of Frm_A_Faktor)(Sub(BK)
                                                                                                               BK.txtCode.Text = "5801"
                                                                                                               On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                                                                            ' Ties the return line to the sale's first detail
                                                                                                                                            ' line, the lowest ID_FF of invoice 215801.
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
            ' 7 + 1 = 8, and the return 225801 records 215801 as the invoice it returns.
            Assert.True(Stock(5801, 5801) = 8, E_Error.Last_Message)
            Assert.Equal("215801", E_Data.Find_Data(Nothing, "Select Code_F_B From A_Faktor Where Code_F = 225801") & "")
        Finally
            Drop_Faktor(225801)
        End Try
    End Sub

    ' A production slip from its list with its lines entered by hand: Noe 30 makes the header's goods
    ' from the lines' goods, part production (31) makes the lines' goods, at their price, from the header's.
    Private Shared Sub Production(ByVal Item As ToolStripMenuItem, ByVal Head_AN As Integer, ByVal Head_K As Integer, ByVal Head_Num As Integer, ByVal Line_AN As Integer, ByVal Line_K As Integer, ByVal Line_Num As Integer)
        ' Each slip reuses code 5801, so the slip made by any earlier call is deleted first; its
        ' goods movements go with it.
        Exec("Delete From A_Tolid_DTL Where Code_T = 5801") : Exec("Delete From A_Tolid Where Code_T = 5801")
        Menu(Of Frm_A_MSH)(Item, Sub(L)
                                     On_Modal(Of Frm_A_Tolid)(Sub(T)
                                                                  T.txtCode.Text = "5801" : T.Z_S_Anbar.z_ID = Head_AN : T.Z_S_Kala.z_ID = Head_K : T.txtNUM.Text = Head_Num
                                                                  On_Modal(Of Frm_A_Tolid_Sabt)(Sub(S)
                                                                                                   ' The line's price is 500 whatever the kind; the
                                                                                                   ' header takes no price here.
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
            ' 4 of goods 5801 from warehouse 5801 make 2 of goods 5802 in warehouse 5802: 7 - 4 =
            ' 3 and 0 + 2 = 2.
            Production(Mdi.Mt_A_F_Tolid, 5802, 5802, 2, 5801, 5801, 4)
            Assert.True(Stock(5801, 5801) = 3 AndAlso Stock(5802, 5802) = 2, E_Error.Last_Message)
            ' The line's stock is asked of the goods made as well; a person answers that it is saved.
            E_Error.Answer = MsgBoxResult.Yes
            ' The new slip replaces the first one, so the count starts again from 7 and 0: 1 of
            ' goods 5801 goes out, leaving 6, and 5 of goods 5802 come in.
            Production(Mdi.Mt_A_F_Tolid_Riz, 5801, 5801, 1, 5802, 5802, 5)
            Assert.True(Stock(5801, 5801) = 6 AndAlso Stock(5802, 5802) = 5, E_Error.Last_Message)
        Finally
            E_Error.Answer = MsgBoxResult.Ok
            Exec("Delete From A_Tolid_DTL Where Code_T = 5801") : Exec("Delete From A_Tolid Where Code_T = 5801")
        End Try
    End Sub

    ' Reads the preview (Frm_Prv) that the job shows, then closes it; the preview's notice on a machine
    ' without a printer is acknowledged, also while the preview is painted.
    Private Shared Sub On_Prv(ByVal Act As Action(Of Frm_Prv))
        ' A Windows Forms timer ticks on the message loop, which a modal dialog keeps running, so
        ' this handler runs while the job's preview is open.
        Dim Tm As New Timer With {.Interval = 50}, Done As Frm_Prv = Nothing
        AddHandler Tm.Tick, Sub()
                                Dim N As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(X) X.Text = "Error" AndAlso X.Visible)
                                ' An error notice is closed first, and on that tick nothing else
                                ' is done.
                                If N IsNot Nothing Then N.Close() : Exit Sub
                                If Done IsNot Nothing Then
                                    ' Once a preview has been handled, each tick closes it until
                                    ' it is gone or hidden, and then the timer stops.
                                    If Done.IsDisposed OrElse Not Done.Visible Then Tm.Stop() Else Done.Close()
                                    Exit Sub
                                End If
                                Dim P As Frm_Prv = Application.OpenForms.OfType(Of Frm_Prv).LastOrDefault
                                ' Only a modal preview is taken, so a preview window that is not
                                ' modal is passed over.
                                If P Is Nothing OrElse Not P.Modal Then Exit Sub
                                ' Done is set before Act, so Act runs once even if it takes longer
                                ' than a tick.
                                Done = P
                                Act(P)
                            End Sub
        Tm.Start()
    End Sub
    ' The first list of the printed goods invoice (Mdl_Reprot_Load's form HS_A_FF), read when it shows.
    Private Shared Sub On_Print(ByVal Act As Action(Of DataTable))
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim F As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(X) X.Name = "HS_A_FF" AndAlso X.Modal)
                                If F Is Nothing Then Exit Sub
                                ' The timer is stopped before Act, so a second tick cannot read
                                ' the same form.
                                Tm.Stop()
                                ' The data comes from the DataSource of the first control on the
                                ' first tab page, which is cast to a DataGridView.
                                Act(CType(F.Controls.OfType(Of TabControl).First.TabPages(0).Controls(0), DataGridView).DataSource)
                                F.Close()
                            End Sub
        Tm.Start()
    End Sub
    ' Opens the sale 215801 from the list of sales.
    Private Shared Sub Edit_Sale(ByVal Act As Action(Of Frm_A_Faktor))
        Menu(Of Frm_A_MSH)(Mdi.Mt_A_F_Forosh_Edit, Sub(L)
                                                       ' The list row of sale 215801 is made current, so
                                                       ' CmdEdit opens that sale for Act.
                                                       L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 215801).Cells(0)
                                                       On_Modal(Of Frm_A_Faktor)(Act)
                                                       L.CmdEdit.PerformClick()
                                                   End Sub)
    End Sub

    ' The general report: goods 5801 in warehouse 5801 ticked, its count and rial kinds show 7 left; its
    ' invoices kind prints the two invoices.
    <Fact>
    Public Sub Stock_Report_Shows_What_Is_Left()
        Seed()
        Dim Left As New List(Of Double), Printed As Integer
        Menu(Of Frm_A_G_Report)(Mdi.Mt_A_G_Report, Sub(R)
                                                       R.CHB_Kala.Checked = True : R.Z_S_Kala1.z_ID = 5801 : R.Z_S_Kala2.z_ID = 5801
                                                       R.CHB_Anbar.Checked = True : R.Z_S_Anbar1.z_ID = 5801 : R.Z_S_Anbar2.z_ID = 5801
                                                       ' Kinds 0 and 1 each show a preview whose first row
                                                       ' carries the stock left; a new On_Prv is started
                                                       ' before each click.
                                                       For Each I As Integer In {0, 1}
                                                           R.CMB_Report.SelectedIndex = I
                                                           On_Prv(Sub(P) Left.Add(Val(P.Report.Rows(0)("Num_M") & "")))
                                                           R.CmdReport.PerformClick()
                                                       Next
                                                       ' Kind 2 prints a form instead of a preview; its
                                                       ' first list holds one row per invoice, the purchase
                                                       ' and the sale.
                                                       R.CMB_Report.SelectedIndex = 2
                                                       On_Print(Sub(T) Printed = T.Rows.Count)
                                                       R.CmdReport.PerformClick()
                                                   End Sub)
        Assert.Equal({7.0, 7.0}, Left)
        Assert.True(Printed = 2, E_Error.Last_Message)
    End Sub

    ' The kardex, from its menu and from the sale's line (TMI_RPT_Kartex): 10 in, 3 out, 7 left.
    ' Ticking final invoices keeps both lines; rial invoices, or a stock range without 7, leave none.
    <Fact>
    Public Sub Kardex_Shows_The_Purchase_And_The_Sale()
        Seed()
        Dim Kardex As New List(Of DataTable), Filtered As New List(Of Integer)
        Menu(Of Frm_A_G_Kardex)(Mdi.Mt_A_G_Kardex, Sub(K)
                                                       K.Z_S_Kala1.z_ID = 5801 : K.Z_S_Anbar1.z_ID = 5801
                                                       ' The first report uses no filter; its table is kept
                                                       ' for the checks at 903.
                                                       On_Prv(Sub(P) Kardex.Add(P.Report))
                                                       K.CmdReport.PerformClick()
                                                       K.CHB_NoeSanad.Checked = True
                                                       For Each I As Integer In {0, 1}
                                                           ' With CHB_NoeSanad ticked, kind 0 keeps both lines
                                                           ' and kind 1 keeps none; the stock range of 8 to 100
                                                           ' also keeps none.
                                                           K.CMB_Noe.SelectedIndex = I
                                                           On_Prv(Sub(P) Filtered.Add(P.Report.Rows.Count))
                                                           K.CmdReport.PerformClick()
                                                       Next
                                                       K.CHB_NoeSanad.Checked = False
                                                       K.CHB_Mojody.Checked = True : K.txtMojody1.Text = "8" : K.txtMojody2.Text = "100"
                                                       On_Prv(Sub(P) Filtered.Add(P.Report.Rows.Count))
                                                       K.CmdReport.PerformClick()
                                                   End Sub)
        Assert.Equal({2, 0, 0}, Filtered)
        Edit_Sale(Sub(FE)
                      ' The sale's first line is made current, so the kardex opened from the line
                      ' is about goods 5801.
                      FE.DGW.CurrentCell = FE.DGW.Rows(0).Cells(1)
                      On_Prv(Sub(P) Kardex.Add(P.Report))
                      FE.TMI_RPT_Kartex.PerformClick()
                  End Sub)
        Assert.Equal(2, Kardex.Count)
        For Each T As DataTable In Kardex
            ' Num_F times Noe_FF gives 10 for the purchase and -3 for the sale, so Noe_FF carries
            ' the direction of each line.
            Assert.Equal({"10", "-3"}, T.Rows.Cast(Of DataRow).Select(Function(R) (Val(R("Num_F") & "") * Val(R("Noe_FF") & "")).ToString))
            ' The last row's running stock is 10 - 3 = 7.
            Assert.Equal("7", Val(T.Rows(T.Rows.Count - 1)("Num_M") & "").ToString)
        Next
    End Sub

    ' Printing the sale (its cmdPrint saves it, then prints): the amount in words (Get_AH_Harf).
    <Fact>
    Public Sub Printed_Invoice_Says_Its_Amount_In_Words()
        Seed()
        Dim Words As String = Nothing
        Edit_Sale(Sub(FE)
                      ' Printing saves first, and the save asks for a voucher, so both the voucher
                      ' and the print actions are set up before cmdPrint.
                      On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
                      On_Print(Sub(T) Words = T.Rows(0)("مبلغ به حروف") & "")
                      FE.cmdPrint.PerformClick()
                  End Sub)
        ' The sale is 3 x 1000 = 3,000, written out in words.
        Assert.Equal("سه هزار ریال", Words)
    End Sub

    ' The transfers of the accounting settings: the line of voucher 58001 moves from account 5804 to 5805,
    ' from heading 5801 to 5802, then, account and heading at once, back.
    <Fact>
    Public Sub Account_And_Heading_Transfers_Move_The_Lines()
        Seed()
        Exec("Delete From HS_Sanad Where Code_S = 58001")
        For Each C As Integer In {5801, 5802}
            ' The headings' account links are deleted before the headings, and each heading is
            ' then made again with a fresh name.
            Exec("Delete From H_Sarfasl_H Where Code_SF = @p0", C) : Exec("Delete From H_Sarfasl Where Code_SF = @p0", C)
            Exec("Insert Into H_Sarfasl (Code_SF,Name_SF,IS_SFM,Mobile_SF,SF_SMS_Name,Serial_SF) Values(@p0,@p1,0,'','','')", C, "سرفصل " & C)
        Next
        For Each H As String In {"5804", "5805"}
            Exec("Delete From H_Hesab Where Code_H = @p0", H)
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
            ' Account 5804 is linked to heading 5801 and account 5805 to heading 5802, which gives
            ' each transfer a valid pair.
            Exec("Insert Into H_Sarfasl_H(Code_SF,Code_H,HL) Values(@p0,@p1,@p2)", If(H = "5804", 5801, 5802), H, H & "_" & If(H = "5804", 5801, 5802))
        Next
        ' Voucher 58001 has one debit line of 100 on account 5804 under heading 5801.
        Exec("Insert Into HS_Sanad(Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS) Values(58001,'1405/01/05','انتقال',1,1,1,90,1,1)")
        Exec("Insert Into HS_SSanad(Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Source,BGN) Values(58001,'5804',5801,'انتقال',100,0,90,1)")
        ' Returns the line as 'account,heading', with ltrim turning the numeric heading code into
        ' text.
        Dim Line = Function() E_Data.Find_Data(Nothing, "Select Code_H + ',' + ltrim(Code_SF) From HS_SSanad Where Code_S = 58001") & ""
        Dim Lines As New List(Of String)
        ' Each transfer asks for confirmation, and Yes is kept for all three.
        E_Error.Answer = MsgBoxResult.Yes
        Try
            Menu(Of Frm_HS_Convert)(Mdi.Mt_H_ST_Convert, Sub(F)
                                                             F.Z_Hesab1.z_ID = "5804" : F.Z_Hesab2.z_ID = "5805"
                                                             F.CmdSave.PerformClick()
                                                         End Sub)
            Lines.Add(Line())
            Menu(Of Frm_HS_Convert_SF)(Mdi.Mt_H_ST_Convert_SF, Sub(F)
                                                                   F.Z_Sarfasl1.z_ID = 5801 : F.Z_Sarfasl2.z_ID = 5802
                                                                   F.CmdSave.PerformClick()
                                                               End Sub)
            Lines.Add(Line())
            Menu(Of Frm_HS_Convert_HSF)(Mdi.Mt_H_ST_Convert_HSF, Sub(F)
                                                                     F.Z_Hesab1.z_ID = "5805" : F.Z_Sarfasl1.z_ID = 5802 : F.Z_Hesab2.z_ID = "5804" : F.Z_Sarfasl2.z_ID = 5801
                                                                     F.CmdSave.PerformClick()
                                                                 End Sub)
            Lines.Add(Line())
        Finally
            E_Error.Answer = MsgBoxResult.Ok
            Exec("Delete From HS_Sanad Where Code_S = 58001")
        End Try
        ' The line moves to 5805 with its heading unchanged, then to heading 5802, then back to
        ' 5804 and 5801 in one step.
        Assert.Equal({"5805,5801", "5805,5802", "5804,5801"}, Lines)
    End Sub

    ' Rials, in a period of its own (the job refuses while any warehouse issue or receipt is open): the
    ' sale is valued at the average purchase price before it (Sp_Rialy) and its rial voucher books it.
    <Fact>
    Public Sub Rials_Value_The_Sale_At_Its_Purchase_Price()
        Seed()
        Dim Price_M As Double, Baha As Double
        ' Seed runs again inside the action, so the fixture exists in the period where the rial
        ' job runs.
        New_Period(5802, "1405", True, Sub()
                                           Seed()
                                           ' Dating the purchase 1405/01/01 puts it before the
                                           ' sale, so the sale's value is taken from it.
                                           Exec("Update A_Faktor Set Date_F = '1405/01/01' Where Code_F = 115801")
                                           E_Error.Answer = MsgBoxResult.Yes
                                           Try
                                               Menu(Of Frm_A_Rialy)(Mdi.Mt_A_S_Rialy, Sub(R)
                                                                                          ' The job's row for goods 5801 is made current
                                                                                          ' before the next step is taken.
                                                                                          R.DGW.CurrentCell = R.DGW.Rows.Cast(Of DataGridViewRow).First(Function(X) Val(X.Cells(1).Value & "") = 5801).Cells(0)
                                                                                          On_Modal(Of Frm_MSH)(Sub(L)
                                                                                                                   On_Modal(Of Frm_A_Rialy_New)(Sub(N)
                                                                                                                                                    On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
                                                                                                                                                    N.CmdSave.PerformClick()
                                                                                                                                                End Sub)
                                                                                                                   L.CmdNew.PerformClick()
                                                                                                               End Sub)
                                                                                          R.cmdNext.PerformClick()
                                                                                      End Sub)
                                           Finally
                                               E_Error.Answer = MsgBoxResult.Ok
                                           End Try
                                           ' Both values are read inside the action, before
                                           ' New_Period is called with False; the only purchase is
                                           ' at 1000, so the sale line's Price_M is 1000.
                                           Price_M = Val(E_Data.Find_Data(Nothing, "Select Price_M From A_Faktor_DTL Where Code_F = 215801") & "")
                                           ' Only lines with an ID_A_RI count here: 3 sold x 1000
                                           ' = 3000 debited to account 5803.
                                           Baha = Val(E_Data.Find_Data(Nothing, "Select Sum(Bed) From HS_SSanad Where Code_H = '5803' And ID_A_RI Is Not Null") & "")
                                       End Sub)
        New_Period(5802, "1405", False)
        Assert.True(Price_M = 1000, E_Error.Last_Message)
        Assert.Equal(3000.0, Baha)
    End Sub

    ' The warehouse carried to the next year: the 7 left enter period 5801 as its opening invoice.
    <Fact>
    Public Sub Warehouse_Is_Carried_To_The_Next_Year()
        Seed()
        New_Period(5801, "1406", True)
        Try
            E_Error.Answer = MsgBoxResult.Yes
            Menu(Of Frm_A_Dore)(Mdi.Mt_A_S_Dore, Sub(D)
                                                     ' The target period is chosen by its name in the
                                                     ' list.
                                                     D.CMB_Dore.SelectedIndex = D.CMB_Dore.FindString("دوره 5801")
                                                     D.CmdSave.PerformClick()
                                                 End Sub)
            E_Error.Answer = MsgBoxResult.Ok
            ' The signed sum over the new period's invoice lines for goods 5801 in warehouse 5801
            ' must be the 7 left here.
            Assert.True(7 = Val(E_Data.Find_Data(Nothing, "Select Sum(Num_F * Noe_FF) From EHS_Maly_1_5801.dbo.A_Faktor_DTL Where Code_K = 5801 And Code_AN = 5801") & ""), E_Error.Last_Message)
        Finally
            E_Error.Answer = MsgBoxResult.Ok
            ' Runs whether the carry-forward passed or failed, and pairs with the call at 1002.
            New_Period(5801, "1406", False)
        End Try
    End Sub
End Class
