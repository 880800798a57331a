Imports Sarresid

' The inventory and services menu jobs, through the forms the menus open. Codes 54xx.
Public Class InventoryJobsTests
    ' The accounts, unit and kind the definitions point at.
    Friend Shared Sub Seed()
        ' Behind_Lock.Open and As_Admin run before any table is touched. Every test calls Seed
        ' first, so on each run the rows below are deleted and inserted again, whatever an earlier
        ' test or run left.
        Behind_Lock.Open()
        As_Admin()
        ' A new period has no inventory settings row until the settings form first loads.
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_Setting") = 0 Then
            ' The form is opened and closed at once so that its load creates the settings row.
            ' Once the count is non-zero, later runs skip it.
            Dim S As New Frm_A_Setting
            S.Show() : S.Close()
        End If
        ' Len_Kala is set back to 0 on every run, so a value saved by the settings test or an
        ' earlier run does not carry over into the goods forms used here.
        Exec("Update A_Setting Set Len_Kala = 0")
        ' Each of accounts 5401 to 5403 gets Code_GH and Code_HT equal to its own code and
        ' Code_Sath 1. 5401 backs goods class 54, 5402 is the invoices' party and the receipt
        ' person's account, and 5403 is the issue person's Code_H_F.
        For Each H As String In {"5401", "5402", "5403"}
            Exec("Delete From H_Hesab Where Code_H = @p0", H)
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
        Next
        ' The unit, goods kind, keeper, goods class and group all use the number 54, because
        ' Save_Kala passes one number both to the goods form and to its three pickers.
        Exec("Delete From A_Vahed Where Code_VH = @p0", 54)
        Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(@p0,@p1)", 54, "عدد")
        Exec("Delete From A_T_Kaka_Noe Where Code_A_KNoe = @p0", 54)
        Exec("Insert Into A_T_Kaka_Noe(Code_A_KNoe,Name_A_KNoe) Values(@p0,@p1)", 54, "كالا")
        Exec("Delete From A_Masol Where Code_A_Masol = @p0", 54)
        Exec("Insert Into A_Masol(Code_A_Masol,Name_A_Masol) Values(@p0,@p1)", 54, "مسئول")
        Exec("Delete From A_T_Hesab Where Code_AT = @p0", 54)
        ' The insert sets Code_H_MJ and Code_H_F to 5401. The update then points Code_H_BK and
        ' Code_H_BF at the same account, so the class has four accounts set.
        Exec("Insert Into A_T_Hesab(Code_AT,Name_AT,Noe_AT,Code_H_MJ,Code_H_F,BGN) Values(@p0,@p1,0,@p2,@p2,1)", 54, "كالا 54", "5401")
        Exec("Update A_T_Hesab Set Code_H_BK = @p0, Code_H_BF = @p0 Where Code_AT = 54", "5401")
        ' Group 54 is deleted before the root check, so the insert at the end of Seed never meets
        ' an old row 54.
        Exec("Delete From A_T_Groh Where Code_A_Groh = @p0", 54)
        ' The root of the groups, as the goods form makes it before the first group.
        If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Groh Where Code_A_Groh = 0") = 0 Then Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(0,@p0,0,'0-0')", "گروهها")
        ' Group 54 hangs under the root (Code_A_GH 0), and its NG path "0-54" is the Tag that the
        ' goods list's tree is searched by in the group test.
        Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(@p0,@p1,0,@p2)", 54, "گروه 54", "0-54")
    End Sub

    ''' <summary>
    ''' Stores warehouse C through its form, with keeper Masol in Z_Select1. The old row C is
    ''' deleted first, so each call saves a new record. A Masol of 0 leaves the keeper picker unset,
    ''' and the form refuses that save.
    ''' </summary>
    Friend Shared Sub Save_Anbar(ByVal C As Integer, ByVal Masol As Integer)
        Exec("Delete From A_T_Anbar Where Code_AN = @p0", C)
        ' The fields are filled only after Show, so the form's Load has already run when the test
        ' writes into them.
        Dim F As New Frm_A_T_Anbar
        F.Show()
        F.txtCode.Text = C : F.txtName.Text = "انبار " & C : F.Z_Select1.z_ID = Masol
        F.CmdSave.PerformClick()
        F.Close()
    End Sub
    ' Goods C of the unit, class and kind numbered Code (54 here, 58 in StockJobsTests).
    Friend Shared Sub Save_Kala(ByVal C As Integer, Optional ByVal Code As Integer = 54)
        ' Uses the same delete-then-save order as Save_Anbar. Code must be a number seeded with a
        ' unit, a goods class and a kind, since the constructor and all three pickers receive it.
        Exec("Delete From A_T_Kala Where Code_K = @p0", C)
        Dim K As New Frm_A_T_Kala(Code)
        K.Show()
        K.txtCode.Text = C : K.txtName.Text = "كالا " & C
        K.Z_S_Vahed.z_ID = Code : K.Z_S_Hesab.z_ID = Code : K.Z_S_Noe.z_ID = Code
        K.CmdSave.PerformClick()
        K.Close()
    End Sub

    ' Definitions menu: warehouses need their keeper, goods classes their accounts; goods are stored.
    <Fact>
    Public Sub Warehouse_Needs_Its_Keeper_Then_Is_Stored()
        ' Last_Message is emptied before the save, so the assertion can only see a message raised
        ' by this save.
        Seed()
        E_Error.Last_Message = ""
        ' Keeper 0 leaves the form's keeper unset; the refusal must name it, and no row 5401 may
        ' exist afterwards.
        Save_Anbar(5401, 0)
        Assert.Contains("مسئول انبار", E_Error.Last_Message)
        ' Assert.Null expects Find_Data to give Nothing when the query returns no row; the later
        ' tests read deletions and refusals the same way.
        Assert.Null(E_Data.Find_Data(Nothing, "Select Name_AN From A_T_Anbar Where Code_AN = 5401"))
        ' Warehouse 5401 is saved again, now with keeper 54, and then a second warehouse. Only
        ' 5402's name is read back.
        Save_Anbar(5401, 54) : Save_Anbar(5402, 54)
        Assert.Equal("انبار 5402", E_Data.Find_Data(Nothing, "Select Name_AN From A_T_Anbar Where Code_AN = 5402"))
    End Sub

    <Fact>
    Public Sub Goods_Class_Needs_Its_Accounts()
        Seed()
        ' The class is deleted first, so the form's save creates class 5499 rather than editing
        ' one.
        Exec("Delete From A_T_Hesab Where Code_AT = @p0", 5499)
        Dim H As New Frm_A_T_Hesab
        H.Show()
        H.txtCode.Text = 5499 : H.txtName.Text = "كالاي 5499"
        E_Error.Last_Message = ""
        H.CmdSave.PerformClick()
        ' The saved class has no accounts at all, and the refusal must name the first account
        ' picker by its trimmed caption.
        Assert.Contains(H.Z_Hesab1.z_Caption.Trim, E_Error.Last_Message)
        ' Only these five pickers get 5401; the others stay empty, and the second save must still
        ' store the class.
        For Each Z In {H.Z_Hesab1, H.Z_Hesab2, H.Z_Hesab3, H.Z_Hesab6, H.Z_Hesab7} : Z.z_ID = "5401" : Next
        H.CmdSave.PerformClick()
        H.Close()
        Assert.Equal("5401", E_Data.Find_Data(Nothing, "Select Code_H_MJ From A_T_Hesab Where Code_AT = 5499"))
        ' The two consignment accounts left empty are kept as no account, not as the text Null.
        Assert.Equal("--", E_Data.Find_Data(Nothing, "Select isnull(Code_H_EMa,'-') + isnull(Code_H_ED,'-') From A_T_Hesab Where Code_AT = 5499") & "")
    End Sub

    <Fact>
    Public Sub Goods_Are_Stored_With_Unit_Class_And_Group()
        Seed()
        Save_Kala(5401)
        ' The test picks no group on the form, yet the stored goods row must carry group 54.
        Assert.Equal("54", E_Data.Find_Data(Nothing, "Select Code_A_Groh From A_T_Kala Where Code_K = 5401") & "")
        ' The goods list under group 54 (0-54) leaves out goods of group 541 (0-541); the tree's menu
        ' then deletes group 541, emptied of its goods.
        Save_Kala(5404)
        ' Group 541 is rebuilt under the root with path "0-541", which begins with "0-54". A list
        ' that matched paths by prefix would therefore show goods 5404 under group 54.
        Exec("Delete From A_T_Groh Where Code_A_Groh = 541")
        Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(541,@p0,0,'0-541')", "گروه 541")
        Exec("Update A_T_Kala Set Code_A_Groh = 541 Where Code_K = 5404")
        Dim L As New Frm_A_Kala(0, 0, 0, "", 0)
        L.Show()
        ' Finds a first-level node of the tree by its trimmed Tag. First throws when no node
        ' matches, so a missing group fails the test at this point.
        Dim Group = Function(NG As String) L.TRV.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(N) N.Tag.ToString.Trim = NG)
        ' Setting SelectedNode is expected to refill MSH. Its first cells are read into Listed at
        ' once, before goods 5404 is removed.
        L.TRV.SelectedNode = Group("0-54")
        Dim Listed = L.MSH.Rows.Select(Function(R) CInt(R.Cells(0).Value)).ToList
        ' Goods 5404 is deleted in the database, not through the form, so group 541 is empty by
        ' the time it is selected and deleted.
        Exec("Delete From A_T_Kala Where Code_K = 5404")
        L.TRV.SelectedNode = Group("0-541")
        ' Answer is set to Yes only around the delete click and goes back to Ok straight after, so
        ' later prompts in this or another test are not accepted without being asked for.
        E_Error.Answer = MsgBoxResult.Yes
        L.TMI_Delete.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        L.Close()
        Assert.Contains(5401, Listed)
        Assert.DoesNotContain(5404, Listed)
        Assert.Null(E_Data.Find_Data(Nothing, "Select NG From A_T_Groh Where Code_A_Groh = 541"))
    End Sub

    ' Purchase invoice: a line of quantity zero is refused; an invoice without lines is not saved;
    ' the next invoice number is read from the last one (ISNULL over a number and a text).
    <Fact>
    Public Sub Purchase_Invoice_Refuses_Zero_Quantity_And_Saves_No_Empty_Invoice()
        Seed()
        ' The invoice line below needs warehouse 5401 and goods 5401, both saved through their
        ' forms.
        Save_Anbar(5401, 54) : Save_Kala(5401)
        ' Both module settings are applied after Seed has rewritten A_Setting and before the
        ' invoice form is shown.
        Mdls_Anbar.MDL_A_FSetting() : Mdls_Anbar.A_Is_Editble = True
        Dim FK As New Frm_A_Faktor()
        ' TableCode 0 opens the form on a new invoice; TableName carries the invoice kind as a
        ' number, here the purchase kind.
        FK.TableCode = 0 : FK.TableName = CInt(Zen_Noe_Faktor.F_Kharid)
        FK.Show()
        ' Whatever the last stored invoice is, including none, the proposed number must be at
        ' least 1.
        Assert.True(Val(FK.txtCode.Text) >= 1)
        ' The count is kept as a string, so the later comparison needs no type conversion.
        Dim Before As String = E_Data.Find_Data(Nothing, "Select Count(*) From A_Faktor") & ""
        FK.Z_S_Hesab.z_ID = "5402"
        ' An account is set but there are no lines, so the count must stay where it was.
        FK.CmdSave.PerformClick()
        Assert.Equal(Before, E_Data.Find_Data(Nothing, "Select Count(*) From A_Faktor") & "")
        Dim Zero As String = Nothing
        ' The dialog's steps are given before the CmdSNew click that opens it. First a zero
        ' quantity is saved and its message kept; then 10 at a price of 1000 is saved.
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.Z_S_Anbar.z_ID = 5401 : S.Z_S_Kala.z_ID = 5401 : S.txtNUM.Text = "0"
                                     E_Error.Last_Message = ""
                                     S.CmdSave.PerformClick()
                                     Zero = E_Error.Last_Message
                                     S.txtNUM.Text = "10" : S.Price_Vahed.z_Price = 1000
                                     S.CmdSave.PerformClick()
                                 End Sub)
        FK.CmdSNew.PerformClick()
        Assert.Contains("مقدار", Zero)
        ' Only the line of 10 reaches the grid; the refused zero line adds no row.
        Assert.Equal(1, FK.DGW.RowCount)
        ' CmdExit is clicked before Close, so the form leaves through its own exit button.
        FK.CmdExit.PerformClick()
        FK.Close()
    End Sub

    ' Purchase invoice (codes 55xx): saved with its voucher (the voucher dialog opens inside the
    ' invoice's transaction and is answered as a person would), listed, edited and its line deleted.
    Private Shared Function Purchase_Line(ByVal FK As Frm_A_Faktor, ByVal Kala As Integer, ByVal Num As Integer) As Boolean
        ' Each line goes to warehouse 5501 at a unit price of 1000, so it is worth Num × 1000: 10
        ' gives 10000 and 4 gives 4000.
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.Z_S_Anbar.z_ID = 5501 : S.Z_S_Kala.z_ID = Kala : S.txtNUM.Text = Num : S.Price_Vahed.z_Price = 1000
                                     S.CmdSave.PerformClick()
                                 End Sub)
        FK.CmdSNew.PerformClick()
        Return True
    End Function
    Friend Shared Sub Save_With_Voucher(ByVal FK As Frm_A_Faktor)
        ' The voucher dialog's own CmdSave is arranged before the invoice's CmdSave. The same
        ' helper serves new invoices, edited invoices and returns.
        On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
        FK.CmdSave.PerformClick()
    End Sub

    <Fact>
    Public Sub Purchase_Invoice_Is_Saved_With_Its_Voucher_Listed_Edited()
        Seed()
        ' The invoice's code is the kind's number followed by the typed code. For example, a kind
        ' numbered 11 and the code 5501 join as the text "115501", which CLng makes 115501.
        Dim Code_F As Long = CLng(CInt(Zen_Noe_Faktor.F_Kharid) & "5501")
        StockJobsTests.Drop_Faktor(Code_F)
        ' One warehouse and two goods, so the invoice can carry two distinct lines.
        Save_Anbar(5501, 54) : Save_Kala(5501) : Save_Kala(5502)
        Mdls_Anbar.MDL_A_FSetting() : Mdls_Anbar.A_Is_Editble = True
        Dim FK As New Frm_A_Faktor()
        FK.TableCode = 0 : FK.TableName = CInt(Zen_Noe_Faktor.F_Kharid)
        FK.Show()
        ' The typed 5501 becomes the tail of Code_F; the party account is 5402.
        FK.txtCode.Text = "5501" : FK.Z_S_Hesab.z_ID = "5402"
        ' Two lines, 10 and 4 at 1000 each, for a total of 14000.
        Purchase_Line(FK, 5501, 10) : Purchase_Line(FK, 5502, 4)
        Save_With_Voucher(FK)
        FK.Close()
        ' Val(...).ToString drops any decimal places the database returns; a stored 14000.00 reads
        ' as "14000".
        Assert.Equal("14000", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From A_Faktor Where Code_F = " & Code_F)).ToString)
        ' The voucher's debits must add up to the invoice total of 14000.
        Assert.Equal("14000", Val(E_Data.Find_Data(Nothing, "Select Sum(Bed) From HS_SSanad Where Code_FA = " & Code_F)).ToString)
        ' The credit row must carry 5402, the account picked on the invoice.
        Assert.Equal("5402", E_Data.Find_Data(Nothing, "Select Code_H From HS_SSanad Where Bes > 0 And Code_FA = " & Code_F) & "")
        ' The list of purchase invoices shows it; editing drops the second line and the voucher follows.
        Dim L As New Frm_A_MSH(Zen_Noe_Faktor.F_Kharid)
        L.Show() : L.SMA()
        ' The list's grid is bound to a DataView; its Code_F column must contain the new invoice.
        Assert.Contains(Code_F, CType(L.DGW.DataSource, DataView).Cast(Of DataRowView).Select(Function(R) CLng(R("Code_F"))))
        L.Close()
        Dim FE As New Frm_A_Faktor()
        FE.TableCode = Code_F : FE.TableName = CInt(Zen_Noe_Faktor.F_Kharid)
        FE.Show()
        ' Reopening the form by TableCode loads both stored lines.
        Assert.Equal(2, FE.DGW.RowCount)
        ' Row index 1 is the second line, goods 5502 with 4 units; column 1 only places the
        ' current cell.
        FE.DGW.CurrentCell = FE.DGW.Rows(1).Cells(1)
        E_Error.Answer = MsgBoxResult.Yes
        FE.CmdSDelete.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        Assert.Equal(1, FE.DGW.RowCount)
        ' Editing the line left and changing its description keeps the new description.
        FE.DGW.CurrentCell = FE.DGW.Rows(0).Cells(1)
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.txtSharh.Text = "شرح ويرايش"
                                     S.CmdSave.PerformClick()
                                 End Sub)
        ' CmdSEdit opens the line dialog on the current row, and the dialog's steps arranged just
        ' before change its description.
        FE.CmdSEdit.PerformClick()
        Save_With_Voucher(FE)
        FE.Close()
        ' After the second line is dropped and the invoice is saved with a new voucher, the debits
        ' fall to 10 × 1000.
        Assert.Equal("10000", Val(E_Data.Find_Data(Nothing, "Select Sum(Bed) From HS_SSanad Where Code_FA = " & Code_F)).ToString)
        ' Exactly one detail row is left, and its Sharh_K holds the edited text.
        Assert.Equal("شرح ويرايش", E_Data.Find_Data(Nothing, "Select Sharh_K From A_Faktor_DTL Where Code_F = " & Code_F) & "")
    End Sub

    ' Persons, sales agents, invoice costs and services: code, name and accounts, kept through their own
    ' forms and listed, edited and deleted through the record list the menu opens (Frm_MSH).
    Private Shared Sub Definition_Job(ByVal Kind As Z_SH.Ze_Noe_Main, ByVal Table As String, ByVal Key As String, ByVal Name As String, ByVal Make As Func(Of Object))
        ' Table, Key and Name are joined straight into the SQL text, so each call must pass the
        ' real table and column names. Both codes are cleared first.
        For Each C As Integer In {5501, 5502} : Exec("Delete From " & Table & " Where " & Key & " = @p0", C) : Next
        ' Each save builds a fresh form through Make. When Edit is true, TableCode is set before
        ' Show so the form opens the stored record.
        Dim Save = Sub(ByVal Code As Integer, ByVal Edit As Boolean, ByVal Hesab As String)
                       Dim F As Form = Make()
                       Dim C = Function(N As String) As Object
                                   ' The forms are of different types, so controls are looked up
                                   ' by name through reflection. Visual Basic exposes WithEvents
                                   ' controls as properties, so GetProperty finds them, and a form
                                   ' without the control yields Nothing.
                                   Dim P = F.GetType.GetProperty(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                   Return If(P Is Nothing, Nothing, P.GetValue(F))
                               End Function
                       ' CObj makes TableCode late bound, so every form passed in must have a
                       ' member of that name.
                       If Edit Then CObj(F).TableCode = Code
                       F.Show()
                       ' Edits append a suffix to the name, so the name read back shows whether
                       ' the edit, and not the first save, was stored.
                       C("txtCode").Text = Code : C("txtName").Text = "نام " & Code & IIf(Edit, " ويرايش", "")
                       ' CheckBox1 and Z_S_Vahed exist on only some of these forms and are set
                       ' only where present.
                       If C("CheckBox1") IsNot Nothing Then C("CheckBox1").Checked = True
                       If C("Z_S_Vahed") IsNot Nothing Then C("Z_S_Vahed").z_ID = 54
                       ' A form may have only Z_Hesab1; each account picker found gets the same
                       ' account.
                       For Each Z In {C("Z_Hesab1"), C("Z_Hesab2")}
                           If Z IsNot Nothing Then Z.z_ID = Hesab
                       Next
                       E_Error.Last_Message = ""
                       C("CmdSave").PerformClick()
                       ' With no account given, the refusal must name the first account picker.
                       If Hesab = "" Then Assert.Contains(C("Z_Hesab1").z_Caption.Trim, E_Error.Last_Message)
                       F.Close()
                   End Sub
        Save(5501, False, "")
        Assert.Null(E_Data.Find_Data(Nothing, "Select " & Key & " From " & Table & " Where " & Key & " = 5501"))
        ' 5501 is stored with an account; 5502 is stored and then opened again and edited.
        Save(5501, False, "5401") : Save(5502, False, "5402") : Save(5502, True, "5402")
        Assert.Equal("نام 5502 ويرايش", E_Data.Find_Data(Nothing, "Select " & Name & " From " & Table & " Where " & Key & " = 5502"))
        Dim L As New Frm_MSH(Kind, False, Nothing, Nothing)
        L.Show()
        ' Picks the list row whose Key column holds 5501; First fails the test if the record is
        ' not listed.
        Dim Row As DataGridViewRow = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells(Key).Value & "") = 5501)
        L.DGW.CurrentCell = Row.Cells(0)
        ' The list deletes for a user whose form rights allow it: the administrator's level.
        Dim Level As Integer = ESH_User.z_User.Level_User
        ESH_User.z_User.Level_User = ESH.Public.User.ZS_User_Levle.zAdmin : E_Error.Answer = MsgBoxResult.Yes
        L.cmdDelete.PerformClick()
        ESH_User.z_User.Level_User = Level : E_Error.Answer = MsgBoxResult.Ok
        L.Close()
        Assert.Null(E_Data.Find_Data(Nothing, "Select " & Key & " From " & Table & " Where " & Key & " = 5501"))
    End Sub
    <Fact>
    Public Sub Persons_Agents_Costs_And_Services_Need_Their_Accounts_Then_Are_Kept()
        Seed()
        ' The same job runs for four kinds of definition; each call's table, key and name columns
        ' must belong to the form that Make builds.
        Definition_Job(Z_SH.Ze_Noe_Main.zn_A_Person, "A_T_Person", "Code_AP", "Name_AP", Function() New Frm_A_T_Person)
        Definition_Job(Z_SH.Ze_Noe_Main.zn_A_T_Vizitor, "A_T_Vizitor", "Code_AV", "Name_AV", Function() New Frm_A_T_Vizitor)
        Definition_Job(Z_SH.Ze_Noe_Main.zn_A_T_Hazine, "A_T_Hazine", "Code_AHZ", "Name_AHZ", Function() New Frm_A_T_Hazine)
        Definition_Job(Z_SH.Ze_Noe_Main.zn_KH_T_DTL, "KH_T_DTL", "Code_KHS", "Name_KHS", Function() New Frm_KH_T_Dtl)
    End Sub

    ' Pricing: a price needs its goods; it is stored, listed, edited and deleted.
    <Fact>
    Public Sub Price_Needs_Its_Goods_Then_Is_Kept()
        Seed()
        Save_Kala(5501)
        Exec("Delete From A_Price_List Where Code_K = @p0", 5501)
        ' Code 0 opens a new price, and any other Code edits that ID_Price. A Kala of 0 leaves the
        ' goods picker empty, which the save must refuse.
        Dim Save = Sub(ByVal Code As Long, ByVal Kala As Integer, ByVal Price As Integer)
                       Dim F As New Frm_A_Price With {.TableCode = Code}
                       F.Show()
                       If Kala > 0 Then F.Z_S_Kala.z_ID = Kala
                       F.txt_Price_1.z_Price = Price
                       E_Error.Last_Message = ""
                       F.CmdSave.PerformClick()
                       If Kala = 0 Then Assert.Contains(F.Z_S_Kala.z_Caption.Trim, E_Error.Last_Message)
                       F.Close()
                   End Sub
        ' Refused for lack of goods, then stored for goods 5501 at 2500.
        Save(0, 0, 2500)
        Save(0, 5501, 2500)
        ' The goods' old prices were deleted above, so the highest ID_Price for 5501 is the row
        ' just stored.
        Dim ID As Long = Val(E_Data.Find_Data(Nothing, "Select Max(ID_Price) From A_Price_List Where Code_K = 5501"))
        ' The stored price is opened again and raised to 3000.
        Save(ID, 5501, 3000)
        Assert.Equal("3000", Val(E_Data.Find_Data(Nothing, "Select Price_1 From A_Price_List Where ID_Price = " & ID)).ToString)
        Dim L As New Frm_MSH(Z_SH.Ze_Noe_Main.zn_A_Price, False, Nothing, Nothing)
        L.Show()
        ' Picks the list row by its ID_Price column, then deletes it at administrator level with
        ' Answer set to Yes.
        L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("ID_Price").Value & "") = ID).Cells(0)
        Dim Level As Integer = ESH_User.z_User.Level_User
        ESH_User.z_User.Level_User = ESH.Public.User.ZS_User_Levle.zAdmin : E_Error.Answer = MsgBoxResult.Yes
        L.cmdDelete.PerformClick()
        ESH_User.z_User.Level_User = Level : E_Error.Answer = MsgBoxResult.Ok
        L.Close()
        Assert.Null(E_Data.Find_Data(Nothing, "Select ID_Price From A_Price_List Where ID_Price = " & ID))
    End Sub

    ' Units: the goods form's units list (Frm_A_T_List) adds a unit through Frm_A_T_Vahed_N, which
    ' asks for its unit first; saving the goods keeps it in A_Vahed_K.
    <Fact>
    Public Sub Goods_Unit_Is_Added_Through_The_Units_List()
        Seed()
        ' The goods' units are cleared along with the goods, so the only row in A_Vahed_K
        ' afterwards is the one added here.
        Exec("Delete From A_Vahed_K Where Code_K = @p0", 5403)
        Exec("Delete From A_T_Kala Where Code_K = @p0", 5403)
        Dim K As New Frm_A_T_Kala(54)
        K.Show()
        K.txtCode.Text = 5403 : K.txtName.Text = "كالا 5403"
        K.Z_S_Vahed.z_ID = 54 : K.Z_S_Hesab.z_ID = 54 : K.Z_S_Noe.z_ID = 54
        ' The starting values "?" and -1 make the later assertions fail if the dialogs never
        ' opened and their steps never ran.
        Dim Empty_Unit As String = Nothing, Caption As String = "?", Rows As Integer = -1
        ' The outer steps run in the list that Button1 opens. The inner steps run in the unit form
        ' that the list's CmdNew opens, and they are given first because that form opens inside
        ' the list.
        On_Modal(Of Frm_A_T_List)(Sub(L)
                                      On_Modal(Of Frm_A_T_Vahed_N)(Sub(V)
                                                                       ' The code is 12 and no unit is picked, so the first
                                                                       ' save is refused and its message is compared with
                                                                       ' the unit picker's caption.
                                                                       V.txtCode.Text = "12"
                                                                       E_Error.Last_Message = ""
                                                                       V.CmdSave.PerformClick()
                                                                       Empty_Unit = E_Error.Last_Message : Caption = V.Z_S_Vahed.z_Caption.Trim
                                                                       V.Z_S_Vahed.z_ID = 54
                                                                       V.CmdSave.PerformClick()
                                                                   End Sub)
                                      L.CmdNew.PerformClick()
                                      ' The row count is read while the list is still open, after
                                      ' the new unit has been added.
                                      Rows = L.DGW.RowCount
                                  End Sub)
        ' The list opens the unit form for a user whose form rights allow it: the administrator's level.
        Dim Level As Integer = ESH_User.z_User.Level_User
        ESH_User.z_User.Level_User = ESH.Public.User.ZS_User_Levle.zAdmin
        ' Button1 opens the units list; the nested dialogs run within this click.
        K.Button1.PerformClick()
        ESH_User.z_User.Level_User = Level
        Assert.Contains(Caption, Empty_Unit)
        Assert.Equal(1, Rows)
        ' The unit exists only in the list until the goods are saved; this save writes it to
        ' A_Vahed_K with Num_KVH 12.
        K.CmdSave.PerformClick()
        K.Close()
        Assert.Equal("12", Val(E_Data.Find_Data(Nothing, "Select Num_KVH From A_Vahed_K Where Code_K = 5403")).ToString)
    End Sub

    ' Inventory settings: a goods code longer than 7 is refused; negative stock is kept.
    <Fact>
    Public Sub Settings_Refuse_A_Long_Goods_Code_And_Keep_Negative_Stock()
        Seed()
        ' Is_Mojody starts at 0, so a refused save can be shown to leave it unchanged.
        Exec("Update A_Setting Set Is_Mojody = 0")
        Dim F As New Frm_A_Setting
        F.Show()
        ' 8 is past the limit of 7, so the message must mention 7 and Is_Mojody must stay 0.
        F.txtCode.Text = "8"
        E_Error.Last_Message = ""
        F.CmdSave.PerformClick()
        Assert.Contains("7", E_Error.Last_Message)
        Assert.Equal(0, Val(E_Data.Find_Data(Nothing, "Select Is_Mojody From A_Setting") & ""))
        ' 0 is accepted, and with the box checked the save stores Is_Mojody as 1.
        F.txtCode.Text = "0" : F.CH_Mojodi.Checked = True
        F.CmdSave.PerformClick()
        F.Close()
        Assert.Equal("1", E_Data.Find_Data(Nothing, "Select Is_Mojody From A_Setting") & "")
    End Sub

    ' The documents below need stock checks only where the setting forbids negative stock.
    Friend Shared Sub Negative_Stock()
        ' Is_Mojody is set to 1 and the module settings are reloaded before any document form is
        ' opened.
        Exec("Update A_Setting Set Is_Mojody = 1")
        Mdls_Anbar.MDL_A_FSetting() : Mdls_Anbar.A_Is_Editble = True
        For Each C As Integer In {5411, 5412}
            ' Warehouses and goods 5411 and 5412 are created only when missing, so repeated calls
            ' reuse them with keeper 54 and class 54.
            If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Anbar Where Code_AN = " & C) = 0 Then Save_Anbar(C, 54)
            If E_Data.Find_Data(Nothing, "Select Count(*) From A_T_Kala Where Code_K = " & C) = 0 Then Save_Kala(C)
        Next
    End Sub

    ' Warehouse receipt: a line through Frm_A_F_Sabt, the person who delivers, kept as 52xxxx.
    <Fact>
    Public Sub Warehouse_Receipt_Is_Saved_With_Its_Lines()
        Seed()
        Negative_Stock()
        Exec("Delete From A_T_Person Where Code_AP = @p0", 5401)
        ' The person is inserted directly, with both Code_H_K and Code_H_F on 5402 and owned by
        ' the current user's Code_User.
        Exec("Insert Into A_T_Person(Code_AP,Name_AP,Code_H_K,Code_H_F,BGN,Code_User) Values(@p0,@p1,@p2,@p2,1,@p3)", 5401, "شخص 5401", "5402", ESH_User.z_User.Code_User)
        ' Detail rows are deleted before the header, so no line is left pointing at a missing
        ' invoice.
        Exec("Delete From A_Faktor_DTL Where Code_F = @p0", 525401)
        Exec("Delete From A_Faktor Where Code_F = @p0", 525401)
        ' The receipt kind is given before Show; together with the typed 5401, the stored Code_HF
        ' becomes 525401.
        Dim H As New Frm_A_Havale With {.TableName = CInt(Zen_Noe_Faktor.H_Kharid)}
        H.Show()
        H.txtCode.Text = "5401"
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = "10"
                                     S.CmdSave.PerformClick()
                                 End Sub)
        H.CmdSNew.PerformClick()
        Assert.Equal(1, H.DGW.RowCount)
        E_Error.Last_Message = ""
        H.CmdSave.PerformClick()
        ' The line is in place but no person is picked, so the refusal must name Z_Person's
        ' caption.
        Assert.Contains(H.Z_Person.z_Caption.Trim, E_Error.Last_Message)
        H.Z_Person.z_ID = 5401
        H.CmdSave.PerformClick()
        H.Close()
        ' The receipt takes the person's account, 5402, as its Code_H.
        Assert.Equal("5402", E_Data.Find_Data(Nothing, "Select Code_H From A_Faktor Where Code_HF = 525401") & "")
        ' Num_F × Noe_FF gives a signed quantity: the receipt's 10 comes in as +10, while the
        ' later return reads -3.
        Assert.Equal("10", Val(E_Data.Find_Data(Nothing, "Select Sum(Num_F * Noe_FF) From A_Faktor_DTL Where Code_F = 525401 And Code_AN = 5411")).ToString)
    End Sub

    ' Transfer between warehouses: the same warehouse at both ends is refused; then it is kept.
    <Fact>
    Public Sub Transfer_Refuses_One_Warehouse_Then_Is_Saved()
        Seed()
        Negative_Stock()
        ' The transfer's lines are cleared before its header, as with invoices.
        Exec("Delete From A_Tabdil_DTL Where Code_TB = @p0", 5401)
        Exec("Delete From A_Tabdil Where Code_TB = @p0", 5401)
        Dim T As New Frm_A_Tabdil
        T.Show()
        ' Both ends are warehouse 5411, a pair the save must refuse once the line is in place.
        T.txtCode.Text = "5401" : T.Z_S_Anbar1.z_ID = 5411 : T.Z_S_Anbar2.z_ID = 5411
        On_Modal(Of Frm_A_Tabdil_Sabt)(Sub(S)
                                          S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = "4"
                                          S.CmdSave.PerformClick()
                                      End Sub)
        T.CmdSNew.PerformClick()
        ' If the line is missing, the last error message becomes the failure text.
        Assert.True(T.DGW.RowCount = 1, E_Error.Last_Message)
        E_Error.Last_Message = ""
        T.CmdSave.PerformClick()
        Assert.Contains("يكسان", E_Error.Last_Message)
        ' With the second end set to 5412, the same transfer is saved.
        T.Z_S_Anbar2.z_ID = 5412
        T.CmdSave.PerformClick()
        T.Close()
        Assert.Equal("5412", E_Data.Find_Data(Nothing, "Select Code_AN2 From A_Tabdil Where Code_TB = 5401") & "")
        Assert.Equal("4", Val(E_Data.Find_Data(Nothing, "Select Num_F From A_Tabdil_DTL Where Code_TB = 5401 And Code_K = 5411")).ToString)
    End Sub

    ' Production: a formula of raw goods (frm_A_Tolid_Formula) fills the production slip's lines,
    ' times the quantity made, through the slip's formula button and the formula list.
    <Fact>
    Public Sub Production_Takes_Its_Lines_From_A_Formula()
        Seed()
        Negative_Stock()
        ' The formula and production slip 5401 are each cleared, lines before header.
        Exec("Delete From A_Tolid_Formula_DTL Where Code_TF = @p0", 5401)
        Exec("Delete From A_Tolid_Formula Where Code_TF = @p0", 5401)
        Exec("Delete From A_Tolid_DTL Where Code_T = @p0", 5401)
        Exec("Delete From A_Tolid Where Code_T = @p0", 5401)
        Dim F As New frm_A_Tolid_Formula
        F.Show()
        F.txtCode.Text = "5401" : F.txtSharh.Text = "فرمول 5401"
        Dim Zero As String = Nothing
        ' A zero quantity is refused first and its message kept; then 1 is saved at price 100.
        On_Modal(Of frm_A_Tolid_Formula_Sabt)(Sub(S)
                                                 S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = "0" : S.Price_Vahed.z_Price = 100
                                                 E_Error.Last_Message = ""
                                                 S.CmdSave.PerformClick()
                                                 Zero = E_Error.Last_Message
                                                 S.txtNUM.Text = "1"
                                                 S.CmdSave.PerformClick()
                                             End Sub)
        F.CmdSNew.PerformClick()
        Assert.Contains("مقدار", Zero)
        ' The next dialog, opened by CmdSEdit on the current line, changes that line's quantity to
        ' 2 before the formula is saved.
        On_Modal(Of frm_A_Tolid_Formula_Sabt)(Sub(S)
                                                 S.txtNUM.Text = "2"
                                                 S.CmdSave.PerformClick()
                                             End Sub)
        F.CmdSEdit.PerformClick()
        F.CmdSave.PerformClick()
        F.Close()
        Assert.Equal("2", Val(E_Data.Find_Data(Nothing, "Select Num_F From A_Tolid_Formula_DTL Where Code_TF = 5401")).ToString)
        ' The slip makes goods 5412 in warehouse 5412, three of them.
        Dim T As New Frm_A_Tolid With {.TableName = CInt(Zen_Noe_Faktor.F_T_Tolid)}
        T.Show()
        T.txtCode.Text = "5401" : T.Z_S_Anbar.z_ID = 5412 : T.Z_S_Kala.z_ID = 5412 : T.txtNUM.Text = "3"
        ' The formula list opened by cmd_Formula picks 5401; Answer is Yes for that click only.
        On_Modal(Of Frm_MSH)(Sub(L)
                                L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_TF").Value & "") = 5401).Cells(0)
                                L.CmdSelect.PerformClick()
                            End Sub)
        E_Error.Answer = MsgBoxResult.Yes
        T.cmd_Formula.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        Assert.True(T.DGW.RowCount = 1, E_Error.Last_Message)
        T.CmdSave.PerformClick()
        T.Close()
        Assert.Equal("5412", E_Data.Find_Data(Nothing, "Select Code_K From A_Tolid Where Code_T = 5401") & "")
        ' Each unit made needs 2 of goods 5411, so 3 made need 2 × 3 = 6.
        Assert.Equal("6", Val(E_Data.Find_Data(Nothing, "Select Num_F From A_Tolid_DTL Where Code_T = 5401 And Code_K = 5411")).ToString)
    End Sub

    ' An invoice of the given kind with one line of goods 5411 in warehouse 5411, saved through its
    ' form; a return's line comes from its invoice (Code_F_B) and that invoice's line (A_Code_FF), as the line picker sets.
    Friend Shared Function Invoice(ByVal Noe As Zen_Noe_Faktor, ByVal Num As Integer) As Frm_A_Faktor
        ' Every invoice made here types code 5411, so its Code_F is the kind's number followed by
        ' 5411, as in the 205411, 115411 and 125411 the tests read back.
        Dim FK As New Frm_A_Faktor() With {.TableName = CInt(Noe)}
        FK.Show()
        FK.Z_S_Hesab.z_ID = "5402"
        Invoice_Line(FK, 0, Num)
        Return FK
    End Function
    Friend Shared Sub Invoice_Line(ByVal FK As Frm_A_Faktor, ByVal Code_F_B As Long, ByVal Num As Integer)
        FK.txtCode.Text = "5411"
        On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                     ' Only a return has Code_F_B above 0. For a return, A_Code_FF
                                     ' is set to the lowest ID_FF among the base invoice's lines
                                     ' before the line is saved; Invoice passes 0 and skips this.
                                     If Code_F_B > 0 Then Mdls_Anbar.A_Code_FF = Val(E_Data.Find_Data(Nothing, "Select Min(ID_FF) From A_Faktor_DTL Where Code_F = " & Code_F_B))
                                     ' The line is always goods 5411 in warehouse 5411 at 1000, so
                                     ' its worth is Num × 1000.
                                     S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = Num : S.Price_Vahed.z_Price = 1000
                                     S.CmdSave.PerformClick()
                                 End Sub)
        FK.CmdSNew.PerformClick()
    End Sub

    ' A return of Num from the invoice Code_F_B: the returns list's New asks for the invoice first, then
    ' opens the return on it.
    Friend Shared Sub Return_Of(ByVal Noe As Zen_Noe_Faktor, ByVal Code_F_B As Long, ByVal Num As Integer)
        ' The returns list is shown, and its New runs everything arranged below it.
        Dim L As New Frm_A_MSH(Noe)
        L.Show()
        ' Steps are nested in opening order: New opens the invoice picker, which selects the base
        ' invoice by Code_F, and selecting it opens the return form, which gets the line and is
        ' saved with its voucher.
        On_Modal(Of Frm_A_MSH)(Sub(P)
                                  P.DGW.CurrentCell = P.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = Code_F_B).Cells(0)
                                  P.CmdSelect.PerformClick()
                                  On_Modal(Of Frm_A_Faktor)(Sub(BK)
                                                               Invoice_Line(BK, Code_F_B, Num)
                                                               Save_With_Voucher(BK)
                                                           End Sub)
                              End Sub)
        L.CmdNew.PerformClick()
        L.Close()
    End Sub

    ' Pro-forma: kept with its lines and no voucher.
    <Fact>
    Public Sub Pro_Forma_Is_Kept_Without_A_Voucher()
        Seed()
        Negative_Stock()
        Exec("Delete From A_Faktor_DTL Where Code_F = @p0", 205411)
        Exec("Delete From A_Faktor Where Code_F = @p0", 205411)
        ' Five units at 1000 each, for a total of 5000.
        Dim FK As Frm_A_Faktor = Invoice(Zen_Noe_Faktor.F_F_PishFaktor, 5)
        ' CmdSave is clicked without any voucher dialog being arranged; the assertions then find
        ' no voucher rows for this invoice.
        FK.CmdSave.PerformClick()
        FK.Close()
        Assert.Equal("5000", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From A_Faktor Where Code_F = 205411")).ToString)
        Assert.Equal(0, Val(E_Data.Find_Data(Nothing, "Select Count(*) From HS_SSanad Where Code_FA = 205411")))
    End Sub

    ' Purchase return: 3 of the 10 bought go back, with the reversed voucher; the invoice that has a
    ' return then opens refusing edits.
    <Fact>
    Public Sub Purchase_Return_Takes_Back_Part_Of_Its_Invoice()
        Seed()
        Negative_Stock()
        ' Both the purchase and its return are removed before being made again.
        StockJobsTests.Drop_Faktor(125411) : StockJobsTests.Drop_Faktor(115411)
        Dim FK As Frm_A_Faktor = Invoice(Zen_Noe_Faktor.F_Kharid, 10)
        Save_With_Voucher(FK)
        FK.Close()
        ' The return takes 3 of the invoice's 10.
        Return_Of(Zen_Noe_Faktor.F_K_Barghasht, 115411, 3)
        Assert.Equal("115411", E_Data.Find_Data(Nothing, "Select Code_F_B From A_Faktor Where Code_F = 125411") & "")
        ' The return line's Noe_FF turns 3 into -3.
        Assert.Equal("-3", Val(E_Data.Find_Data(Nothing, "Select Sum(Num_F * Noe_FF) From A_Faktor_DTL Where Code_F = 125411")).ToString)
        ' The reversed voucher debits the party account 5402 with 3 × 1000.
        Assert.Equal("3000", Val(E_Data.Find_Data(Nothing, "Select Sum(Bed) From HS_SSanad Where Code_H = '5402' And Code_FA = 125411")).ToString)
        E_Error.Last_Message = ""
        ' Opening the invoice again, now that it has a return, must raise a message and hide
        ' CmdSave.
        Dim FE As New Frm_A_Faktor() With {.TableCode = 115411, .TableName = CInt(Zen_Noe_Faktor.F_Kharid)}
        FE.Show()
        Assert.Contains("برگشت", E_Error.Last_Message)
        Assert.False(FE.CmdSave.Visible)
        FE.Close()
    End Sub

    ' Warehouse issue from the menu: the receiving person is picked from the picker's list (persons
    ' shown in sales) and the issue is saved with the person's sales account, its line leaving stock.
    <Fact>
    Public Sub Warehouse_Issue_Is_Saved_With_The_Picked_Receiver()
        Seed()
        Negative_Stock()
        Exec("Delete From A_T_Person Where Code_AP = @p0", 5402)
        ' Person 5402 has only Code_H_F, set to 5403, and no Code_H_K.
        Exec("Insert Into A_T_Person(Code_AP,Name_AP,Code_H_F,BGN,Code_User) Values(@p0,@p1,@p2,1,@p3)", 5402, "شخص 5402", "5403", ESH_User.z_User.Code_User)
        Exec("Delete From A_Faktor_DTL Where Code_F = @p0", 515402)
        Exec("Delete From A_Faktor Where Code_F = @p0", 515402)
        ' All steps are arranged before the menu click at the end, nested in the order the forms
        ' open: menu item, issue list, its New, the issue form, then its line dialog and person
        ' picker.
        On_Modal(Of Frm_A_MSH)(Sub(L)
                                  On_Modal(Of Frm_A_Havale)(Sub(H)
                                                               H.txtCode.Text = "5402"
                                                               On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                                                                            S.Z_S_Anbar.z_ID = 5411 : S.Z_S_Kala.z_ID = 5411 : S.txtNUM.Text = "2"
                                                                                            E_Error.Answer = MsgBoxResult.Yes    ' to the stock check (negative stock is allowed)
                                                                                            S.CmdSave.PerformClick()
                                                                                            E_Error.Answer = MsgBoxResult.Ok
                                                                                        End Sub)
                                                               H.CmdSNew.PerformClick()
                                                               ' The person list opened by the picker button
                                                               ' selects person 5402 by its Code_AP column.
                                                               On_Modal(Of Frm_MSH)(Sub(P)
                                                                                       P.DGW.CurrentCell = P.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_AP").Value & "") = 5402).Cells(0)
                                                                                       P.CmdSelect.PerformClick()
                                                                                   End Sub)
                                                               ' Controls.Find searches Z_Person's child controls
                                                               ' recursively, and the first CmdSelect found opens
                                                               ' the person list.
                                                               CType(H.Z_Person.Controls.Find("CmdSelect", True)(0), Button).PerformClick()
                                                               H.CmdSave.PerformClick()
                                                           End Sub)
                                  L.CmdNew.PerformClick()
                              End Sub)
        ' This menu click opens the issue list, which runs every step arranged above.
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_A_H_Forosh.PerformClick()
        ' The issue's Code_H must be the person's Code_H_F, 5403; on failure the last error
        ' message is shown.
        Assert.True("5403" = E_Data.Find_Data(Nothing, "Select Code_H From A_Faktor Where Code_HF = 515402") & "", E_Error.Last_Message)
        ' The two units leave stock, so Num_F × Noe_FF adds up to -2.
        Assert.Equal("-2", Val(E_Data.Find_Data(Nothing, "Select Sum(Num_F * Noe_FF) From A_Faktor_DTL Where Code_F = 515402")).ToString)
    End Sub
End Class
