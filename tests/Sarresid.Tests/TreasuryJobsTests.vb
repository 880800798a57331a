Imports Xunit
Imports Sarresid

' The treasury menu jobs through the program's own forms, on the sample period, with the
' codes 63xx: accounts 6301.., bank 63, bank accounts 6301/6302, cash box 6301, cheque book 6301.
Public Class TreasuryJobsTests

    Private Shared Sub Must_Run(ByVal Sql As String)
        Assert.True(E_Data.Sql_Command(Nothing, Sql, False), Sql & " : " & E_Error.Last_Message)
    End Sub
    Private Shared Function Scalar(ByVal Sql As String) As Object
        Return E_Data.Find_Data(Nothing, Sql, False)
    End Function

    ' Our accounts, bank, two bank accounts, a cash box and a cheque book 630100..630104, fresh.
    Private Shared Sub Fixture()
        Behind_Lock.Open()
        ' The administrator logs in (user 1), as the login form does after the period is open.
        If ESH_User.z_User.Code_User <> 1 Then Assert.True(MdlUser.Mdl_UserCheck(Nothing, 1, 1, 1, "123", False))
        E_Error.Last_Message = Nothing
        Clean64()
        Must_Run("Delete From HS_SSanad Where Code_KS In (Select Code_KS From K_Sanad Where Code_HB In (6301,6302) Or Code_Check In (Select Code_Check From K_Check_S Where Code_KD = 6301) Or Code_KN Between 6300 And 6399 Or Code_VR Between 6300 And 6399 Or Code_VC Between 6300 And 6399)")
        Must_Run("Delete From K_SSanad Where Code_KS In (Select Code_KS From K_Sanad Where Code_HB In (6301,6302) Or Code_Check In (Select Code_Check From K_Check_S Where Code_KD = 6301) Or Code_KN Between 6300 And 6399 Or Code_VR Between 6300 And 6399 Or Code_VC Between 6300 And 6399)")
        Must_Run("Delete From K_Sanad Where Code_HB In (6301,6302) Or Code_Check In (Select Code_Check From K_Check_S Where Code_KD = 6301) Or Code_KN Between 6300 And 6399 Or Code_VR Between 6300 And 6399 Or Code_VC Between 6300 And 6399")
        Must_Run("Delete From K_Check_S Where Code_KD In (6301,6302)")
        Must_Run("Delete From K_Daste Where Code_KD In (6301,6302)")
        Must_Run("Delete From K_HBank Where Code_HB In (6301,6302)")
        Must_Run("Delete From K_Naghd Where Code_KN Between 6300 And 6399")
        Must_Run("Delete From K_V_Check Where Code_VC Between 6300 And 6399")
        Must_Run("Delete From K_Sandogh Where Code_HS In (6301,6302)")
        Must_Run("Delete From K_V_Check Where Code_VC Between 6300 And 6399")
        Must_Run("Delete From K_Bank Where Code_K_Bank = 63")
        Must_Run("Delete From H_Hesab Where Code_H Like '63%'")
        Must_Run("Insert Into K_Bank (Code_K_Bank,Name_K_Bank) Values (63,'بانك آزمون')")
        For Each H As String In {"6301", "6302", "6303", "6304", "6305", "6306", "6307"}
            Must_Run("Insert Into H_Hesab (Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values ('" & H & "','حساب " & H & "','','',1)")
        Next
        Dim A As String = "'6301',Null,'6302',Null,'6303',Null,'6304',Null,1,'6305',Null,'6306',Null,'6307',Null,Null,'',''"
        Must_Run("Insert into K_HBank(Code_HB,Num_HB,Code_K_Bank,Shobe_HB,Add_HB,SMS_HB,Parametr_HB,Code_H_MJ,Code_SF_MJ,Code_H_AP,Code_SF_AP,Code_H_AD,Code_SF_AD,Code_H_EN,Code_SF_EN,BGN,Code_H_K,Code_SF_K,Code_H_PG,Code_SF_PG,Code_H_DG,Code_SF_DG,Code_Shobe,SN_Cart,SN_Shaba) values (6301,'1001',63,'مركزي','','',''," & A & ")")
        Must_Run("Insert Into K_Daste values (6301,6301,630100,630104,1,1,Null)")
        Dim CS As Long = E_Data.Max_Data(Nothing, "K_Check_S", "Code_Check", 1)
        For i As Integer = 0 To 4
            Must_Run("Insert Into K_Check_S (Code_K_Noe,Price,BGN,Code_Check,Code_KD,SN_Check) Values (1,0,1," & CS + i & ",6301," & 630100 + i & ")")
        Next
    End Sub

    Private Shared Function Show(Of T As Form)(ByVal Frm As T, Optional ByVal Code As Long = 0) As T
        If Code > 0 Then CObj(Frm).TableCode = Code
        Frm.Show()
        Application.DoEvents()
        Return Frm
    End Function

    ' A person at a modal dialog the job opens: each dialog of kind D that appears is answered once.
    Private Shared Refused As String
    Private Shared Sub With_Dialog(Of D As Form)(ByVal Answer As Action(Of D), ByVal Run As Action)
        Dim Done As New List(Of Form), Busy As Boolean
        Refused = Nothing
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               If Busy Then Exit Sub     ' an answer that opens a dialog of its own
                               ' The notice of a print preview without a printer, should one show, is acknowledged.
                               Dim Notice As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(X) X.Text = "Error" AndAlso X.Visible)
                               If Notice IsNot Nothing Then Notice.Close() : Exit Sub
                               For Each X As Form In Application.OpenForms
                                   ' A dialog still open after its answer is closed, so a refused answer fails the test rather than waiting.
                                   If Done.Contains(X) AndAlso X.Visible Then
                                       Refused = X.Text & ": " & E_Error.Last_Message
                                       AddHandler X.FormClosing, Sub(S, E) E.Cancel = False   ' after the form's own handler
                                       X.Close() : Exit For
                                   End If
                                   If TypeOf X Is D AndAlso X.Visible AndAlso Not Done.Contains(X) Then
                                       Done.Add(X) : Busy = True
                                       Try
                                           Answer(X)
                                       Catch Ex As Exception
                                           E_Error.Last_Message = Ex.Message
                                       End Try
                                       Busy = False : Exit For
                                   End If
                               Next
                           End Sub
        T.Start()
        Run()
        T.Dispose()
        Assert.True(Refused Is Nothing, "the dialog refused its answer: " & Refused)
    End Sub
    ' A voucher line through the grid's own "new line" dialog: the account picked, the amount and
    ' text the dialog proposes accepted.
    Private Shared Sub Line(ByVal Multi As Z_Multi, ByVal Code_H As String)
        With_Dialog(Of Frm_K_Sabt_New)(Sub(X)
                                           X.Z_Hesab1.z_ID = Code_H
                                           X.CmdSave.PerformClick()
                                       End Sub, Sub() Multi.CmdSNew_Click(Multi.CmdSNew, Nothing))
    End Sub
    ' Saves the treasury form, accepting the accounting voucher it proposes (Frm_HS_Auto): the last
    ' one of that date, or a new one where that one may not change (permanent, of a higher level);
    ' the dialog closes only once it has saved.
    Private Shared Sub Save(ByVal Cmd As Button)
        With_Dialog(Of Frm_HS_Auto)(Sub(X)
                                        If Not X.CmdSave.Visible Then X.RadioButton2.Checked = True
                                        X.CmdSave.PerformClick()
                                    End Sub, Sub() Cmd.PerformClick())
    End Sub
    ' The accounting voucher posted for a treasury voucher: its debit and credit totals.
    Private Shared Function Posted(ByVal Code_KS As Long) As Long()
        Dim B As Object = Scalar("Select Sum(Bed) From HS_SSanad Where Code_KS = " & Code_KS)
        Dim C As Object = Scalar("Select Sum(Bes) From HS_SSanad Where Code_KS = " & Code_KS)
        Return New Long() {Val(B & ""), Val(C & "")}
    End Function

#Region " Definitions "
    <Fact>
    Public Sub Bank_Account_Saved_Edited_Listed_Deleted()
        Fixture()
        Dim Frm = Show(New Frm_K_Hesab)
        Frm.TextBox1.Text = "6302"
        Frm.CmdSave.PerformClick()
        Assert.Contains(Frm.Label2.Text, E_Error.Last_Message)   ' the account number is empty
        Frm.TextBox2.Text = "2002" : Frm.TextBox3.Text = "بازار" : Frm.Z_Select1.z_ID = 63
        For Each Z As Z_Hesab In {Frm.Z_Hesab1, Frm.Z_Hesab2, Frm.Z_Hesab3, Frm.Z_Hesab4, Frm.Z_Hesab5, Frm.Z_Hesab6, Frm.Z_Hesab7}
            Z.z_ID = "6301"
        Next
        Frm.CmdSave.PerformClick()
        Frm.Close()
        Assert.Equal("2002", Scalar("Select Num_HB From K_HBank Where Code_HB = 6302"))
        Frm = Show(New Frm_K_Hesab, 6302)
        Assert.Equal("بازار", Frm.TextBox3.Text)
        Frm.TextBox2.Text = "2003"
        Frm.CmdSave.PerformClick()
        Frm.Close()
        Assert.Equal("2003", Scalar("Select Num_HB From K_HBank Where Code_HB = 6302"))
        Dim L As New Frm_MSH(Z_SH.Ze_Noe_Main.zn_K_HBank, False, Nothing, " AND Code_HB = 6302")
        L.Show() : Application.DoEvents()
        Assert.Equal(6302L, L.Current_Code())
        E_Error.Answer = MsgBoxResult.Yes
        L.cmdDelete_Click(L.cmdDelete, Nothing)
        E_Error.Answer = MsgBoxResult.Ok
        L.Close()
        Assert.True(Scalar("Select Num_HB From K_HBank Where Code_HB = 6302") Is Nothing, E_Error.Last_Message)
    End Sub

    <Fact>
    Public Sub Cheque_Book_Makes_One_Cheque_Per_Leaf_And_Refuses_More_Than_100()
        Fixture()
        Dim Frm = Show(New Frm_K_Daste)
        Frm.TextBox1.Text = "6302" : Frm.Z_SH1.z_ID = 6301
        Frm.TextBox2.Text = "1000" : Frm.TextBox3.Text = "999"         ' the last leaf before the first
        Frm.CmdSave.PerformClick()
        Assert.Contains(Frm.Label3.Text.Trim, E_Error.Last_Message)
        Frm.TextBox3.Text = "1200"
        Frm.CmdSave.PerformClick()
        Assert.Contains("صد برگي", E_Error.Last_Message)
        Frm.TextBox3.Text = "1009"
        Frm.CmdSave.PerformClick()
        Frm.Close()
        Assert.True(10L = CLng(Scalar("Select Count(*) From K_Check_S Where Code_KD = 6302")), E_Error.Last_Message)
        Must_Run("Delete From K_Check_S Where Code_KD = 6302")
    End Sub
#End Region

#Region " Cash "
    ' A cash box made in its form, then a receipt into it and a payment out of it: each balanced
    ' treasury voucher posts the same accounting voucher.
    <Fact>
    Public Sub Cash_Box_Then_Receipt_And_Payment_Post_Vouchers()
        Fixture()
        Dim S = Show(New Frm_K_Sandogh)
        S.TextBox1.Text = "6301" : S.TextBox2.Text = "صندوق آزمون"
        S.CmdSave.PerformClick()
        Assert.Contains(S.Z_Hesab1.z_Caption.Trim, E_Error.Last_Message)   ' no cash account
        S.Z_Hesab1.z_ID = "6301" : S.Z_Hesab2.z_ID = "6302" : S.Z_Hesab3.z_ID = "6303"
        S.CmdSave.PerformClick()
        S.Close()
        Assert.Equal("صندوق آزمون", Scalar("Select Onvan_HS From K_Sandogh Where Code_HS = 6301") & "")
        For Each Noe As Z_SH.Ze_Noe_Main In {Z_SH.Ze_Noe_Main.zn_K_D_Naghd, Z_SH.Ze_Noe_Main.zn_K_P_Naghd}
            Dim Code As Long = If(Noe = Z_SH.Ze_Noe_Main.zn_K_D_Naghd, 6301, 6302)
            Dim N As New Frm_K_Naghd
            N.TableName = CStr(CInt(Noe))       ' as the list (Frm_MSH) hands it on
            Show(N)
            N.txtCode.Text = Code : N.Z_SH1.z_ID = 6301 : N.txt_Babat.Text = "آزمون"
            N.CmdSave.PerformClick()
            Assert.Contains(N.Label6.Text.Trim, E_Error.Last_Message)   ' no amount
            N.txtCode.Text = Code : N.z_Price1.z_Price = 200000
            Line(N.Z_Multi1, "6304")
            Save(N.CmdSave)
            N.Close()
            Dim KS As Long = Val(Scalar("Select Code_KS From K_Naghd Where Code_KN = " & Code) & "")
            Assert.True(KS > 0, E_Error.Last_Message)
            Assert.Equal(CInt(Noe), CInt(Scalar("Select Code_K_Noe From K_Naghd Where Code_KN = " & Code)))
            Assert.Equal(New Long() {200000, 200000}, Posted(KS))
        Next
        ' A receipt of three lines whose first line is edited keeps its lines in the order shown.
        Dim R As New Frm_K_Naghd
        R.TableName = CStr(CInt(Z_SH.Ze_Noe_Main.zn_K_D_Naghd))
        Show(R)
        R.txtCode.Text = 6303 : R.Z_SH1.z_ID = 6301 : R.txt_Babat.Text = "آزمون"
        For Each H As String In {"6304", "6305", "6306"}
            R.z_Price1.z_Price += 100000                            ' each line proposed at 100000
            Line(R.Z_Multi1, H)
        Next
        R.Z_Multi1.DGW.CurrentCell = R.Z_Multi1.DGW.Rows(0).Cells(1)
        With_Dialog(Of Frm_K_Sabt_New)(Sub(X)
                                           X.txtSharh.Text = "آزمون اصلاح"
                                           X.CmdSave.PerformClick()
                                       End Sub, Sub() R.Z_Multi1.CmdSEdit_Click(R.Z_Multi1.CmdSEdit, Nothing))
        Save(R.CmdSave)
        R.Close()
        Dim Lines As New DataSet
        E_Data.Open_Data(Nothing, Lines, "Select Code_H From K_SSanad Where Is_Master = 0 And Code_KS = " & Val(Scalar("Select Code_KS From K_Naghd Where Code_KN = 6303") & "") & " Order By ID_KSS", Nothing, "DB")
        Assert.Equal({"6304", "6305", "6306"}, Lines.Tables("DB").Rows.Cast(Of DataRow).Select(Function(X) X(0) & ""))
        ' A receipt from a person with a mobile and SMS kind 1 tells him his balance: 400000 by an
        ' earlier final voucher (the receipt's own voucher is not final).
        Must_Run("Delete From HS_Sanad Where Code_S = 6308")
        Must_Run("Delete From H_Sarfasl Where Code_SF = 6308")
        Must_Run("Insert Into HS_Sanad(Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS) Values(6308,'" & Dore_S_Date & "','قبلي',1,1,10,90,1,1)")
        Must_Run("Insert Into HS_SSanad(Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Source,BGN) Values(6308,'6307',6308,'قبلي',400000,0,90,1)")
        Must_Run("Insert Into H_Sarfasl (Code_SF,Name_SF,IS_SFM,LName_SF,Fame_SF,Mobile_SF,SF_SMS_Name,SF_SMS_Noe,Serial_SF) Values(6308,'شخص 6308',0,'علي','رضايي','09126308000','جناب آقای',1,'')")
        Must_Run("Insert Into H_Sarfasl_H(Code_SF,Code_H,HL) Values(6308,'6307','6307_6308')")
        Dim Could As Boolean = ESH_User.z_User.User_SMS
        ESH_User.z_User.User_SMS = True
        Try
            Dim P As New Frm_K_Naghd
            P.TableName = CStr(CInt(Z_SH.Ze_Noe_Main.zn_K_D_Naghd))
            Show(P)
            P.txtCode.Text = 6304 : P.Z_SH1.z_ID = 6301 : P.txt_Babat.Text = "آزمون" : P.z_Price1.z_Price = 150000
            With_Dialog(Of Frm_K_Sabt_New)(Sub(X)
                                               X.Z_Hesab1.z_ID = "6307" : X.Z_Sarfasl1.z_ID = 6308
                                               X.CmdSave.PerformClick()
                                           End Sub, Sub() P.Z_Multi1.CmdSNew_Click(P.Z_Multi1.CmdSNew, Nothing))
            Save(P.CmdSave)
            P.Close()
        Finally
            ESH_User.z_User.User_SMS = Could
        End Try
        Using F As New ESH.SMS.frm_SMS_Recive_List(Sarresid.My.MyProject.Forms.MdiMainForm.Z_SMS1, False, MDL_SMS_Set_List(1))
            Dim T As DataTable = F.Controls.OfType(Of DataGridView).First.DataSource
            Assert.Contains("مانده حساب شما 400000 ریال", T.Select("Mobile = '09126308000'", "ID Desc").First()("Matn") & "")
        End Using
        Must_Run("Delete From HS_Sanad Where Code_S = 6308")
        Must_Run("Delete From H_Sarfasl_H Where Code_SF = 6308")
    End Sub
#End Region

#Region " Cheques "
    <Fact>
    Public Sub Issued_Cheque_Posts_Balanced_Treasury_Voucher()
        Fixture()
        Dim Code As Long = Scalar("Select Min(Code_Check) From K_Check_S Where Code_KD = 6301")
        Dim Frm = Show(New Frm_K_C_Sodor, Code)
        Frm.CmdSave.PerformClick()
        Assert.Contains(Frm.Label6.Text, E_Error.Last_Message)   ' no amount
        Frm.z_Price1.z_Price = 500000
        Frm.txt_Babat.Text = "اجاره"
        Frm.CmdSave.PerformClick()
        Assert.Contains("تراز", E_Error.Last_Message)            ' no debit line yet
        Line(Frm.Z_Multi1, "6305")
        Save(Frm.CmdSave)
        Frm.Close()
        Assert.True(500000L = CLng(Scalar("Select Price From K_Check_S Where Code_Check = " & Code)), E_Error.Last_Message)
        Dim KS As Long = Scalar("Select Code_KS From K_Check_S Where Code_Check = " & Code)
        Assert.Equal(500000L, CLng(Scalar("Select Sum(Bed) From K_SSanad Where Code_KS = " & KS)))
        Assert.Equal(500000L, CLng(Scalar("Select Sum(Bes) From K_SSanad Where Code_KS = " & KS)))
        Assert.Equal(New Long() {500000, 500000}, Posted(KS))
    End Sub

    ' A received cheque into a cash box: a second cheque with the same serial is refused, the
    ' first posts a balanced voucher.
    <Fact>
    Public Sub Received_Cheque_Refuses_A_Repeated_Serial_And_Posts_Its_Voucher()
        Fixture()
        Must_Run("Insert into K_Sandogh (Code_HS,Onvan_HS,Name_HS,Min_Price,Max_Price,Code_H_SMJ,Code_SF_SMJ,Code_H_SAD,Code_SF_SAD,Code_H_SEN,Code_SF_SEN,BGN,Code_H_DG,Code_SF_DG,Code_Shobe) values (6302,'صندوق چك','',0,0,'6301',Null,'6302',Null,'6303',Null,1,Null,Null,Null)")
        For Each Code As Long In {6301, 6302}
            Dim V = Show(New Frm_K_V_Check)
            V.txtCode.Text = Code : V.txt_Hesab.Text = "778899" : V.Z_Bank.z_ID = 63 : V.txt_Serial.Text = "6301001"
            V.Z_Sandogh.z_ID = 6302 : V.txt_Babat.Text = "فروش"
            V.z_Price1.z_Price = 300000
            Line(V.Z_Multi1, "6306")
            Save(V.CmdSave)
            V.Close()
        Next
        Assert.Null(Scalar("Select Code_VC From K_V_Check Where Code_VC = 6302"))
        Assert.True(E_Error.Last_Message <> "", "the repeated serial is refused")
        Dim KS As Long = Val(Scalar("Select Code_KS From K_V_Check Where Code_VC = 6301") & "")
        Assert.True(KS > 0, E_Error.Last_Message)
        Assert.Equal(New Long() {300000, 300000}, Posted(KS))
    End Sub
#End Region

#Region " Transfers (64xx) "
    ' Our deposit, internet transfer and backing transfer vouchers 64xx, removed with what they posted.
    Private Shared Sub Clean64()
        Dim R64 As String = " Between 6400 And 6499"
        Dim W As String = "Code_KS In (Select Code_KS From K_Sanad Where Code_VR" & R64 & " Or Code_KI" & R64 & " Or Code_PS" & R64 & " Or Code_VC" & R64 &
            " Union Select Code_KS From K_Variz Where Code_VR" & R64 & " Union Select Code_KS From K_Internet Where Code_KI" & R64 &
            " Union Select Code_KS From K_Poshtiban Where Code_PS" & R64 & " Union Select Code_KS From K_V_Check Where Code_VC" & R64 & ")"
        Must_Run("Delete From HS_SSanad Where " & W)
        Must_Run("Delete From K_SSanad Where " & W)
        Dim KS As New DataSet
        E_Data.Open_Data(Nothing, KS, "Select Code_KS From K_Sanad Where " & W, Nothing, "DB")
        Must_Run("Update K_Sanad Set Code_KI = Null, Code_PS = Null Where " & W)
        For Each T As String In {"K_Variz Where Code_VR", "K_Internet Where Code_KI", "K_Poshtiban Where Code_PS", "K_V_Check Where Code_VC"}
            Must_Run("Delete From " & T & R64)
        Next
        For Each R As DataRow In KS.Tables("DB").Rows
            Must_Run("Delete From K_Sanad Where Code_KS = " & R(0))
        Next
    End Sub

    ' A bank voucher form (deposit, internet transfer) filled as a person does: number, bank account
    ' 6301, text, amount, one grid line on account 6304, saved with its accounting voucher.
    Private Shared Function Bank_Voucher(ByVal Frm As Form, ByVal Code As Long, ByVal Price As Long) As Form
        Show(Frm)
        Dim C = Function(N As String) As Object     ' the form's own (Friend) control
                    Return Frm.GetType().GetProperty(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Frm)
                End Function
        C("txtCode").Text = Code : C("Z_SH1").z_ID = 6301 : C("txt_Babat").Text = "آزمون"
        C("z_Price1").z_Price = Price
        If Price > 0 Then Line(C("Z_Multi1"), "6304")
        Save(C("CmdSave"))
        Return Frm
    End Function

    ' A cash deposit into a bank account: an empty amount is refused; the deposit is saved, listed,
    ' reopened, edited, and posts a balanced voucher with the bank account on the debit side.
    <Fact>
    Public Sub Cash_Deposit_Saved_Listed_Edited_And_Posts_Its_Voucher()
        Fixture()
        Dim V As Frm_K_Variz = Bank_Voucher(New Frm_K_Variz, 6401, 0)
        Assert.Contains(V.Label6.Text.Trim, E_Error.Last_Message)   ' no amount
        V.Close()
        Bank_Voucher(New Frm_K_Variz, 6401, 400000).Close()
        Dim KS As Long = Val(Scalar("Select Code_KS From K_Variz Where Code_VR = 6401") & "")
        Assert.True(KS > 0, E_Error.Last_Message)
        Assert.Equal(New Long() {400000, 400000}, Posted(KS))
        Assert.Equal("6301", Scalar("Select Code_H From K_SSanad Where Is_Master = 1 And Bed = 400000 And Code_KS = " & KS) & "")
        Dim L As New Frm_MSH(Z_SH.Ze_Noe_Main.zn_K_Variz, False, Nothing, " AND Code_VR = 6401")
        L.Show() : Application.DoEvents()
        Assert.Equal(6401L, L.Current_Code())
        L.Close()
        V = Show(New Frm_K_Variz, 6401)
        Assert.Equal("آزمون", V.txt_Babat.Text)
        V.txt_Babat.Text = "واريز نقد"
        Save(V.CmdSave)
        V.Close()
        Assert.Equal("واريز نقد", Scalar("Select Babat From K_Variz Where Code_VR = 6401") & "")
        Assert.Equal(New Long() {400000, 400000}, Posted(KS))
    End Sub

    ' An internet transfer out of a bank account: saved and posted with the bank account on the
    ' credit side; a second transfer under the same number is refused.
    <Fact>
    Public Sub Internet_Transfer_Posts_Its_Voucher_And_Refuses_A_Repeated_Number()
        Fixture()
        Bank_Voucher(New Frm_K_Internet, 6401, 250000).Close()
        Dim KS As Long = Val(Scalar("Select Code_KS From K_Internet Where Code_KI = 6401") & "")
        Assert.True(KS > 0, E_Error.Last_Message)
        Assert.Equal(New Long() {250000, 250000}, Posted(KS))
        Assert.Equal("6301", Scalar("Select Code_H From K_SSanad Where Is_Master = 1 And Bes = 250000 And Code_KS = " & KS) & "")
        E_Error.Last_Message = Nothing
        Bank_Voucher(New Frm_K_Internet, 6401, 100).Close()
        Assert.Contains("تكراري", E_Error.Last_Message)
        Assert.Equal(250000L, CLng(Scalar("Select Price From K_Internet Where Code_KI = 6401")))
        Dim Frm = Show(New Frm_K_Internet, 6401)
        Assert.Equal("6301", Frm.Z_SH1.z_ID & "")
        Frm.Close()
    End Sub
    ' A transfer from a backing account 6301 to 6302 with a bank fee: a fee from an account that has
    ' no fee ledger is refused; the transfer posts the backing account credit, the fee and the other
    ' account debit, and is reopened and edited without the fee.
    <Fact>
    Public Sub Backing_Transfer_Posts_Fee_And_Is_Edited()
        Fixture()
        Must_Run("Insert into K_HBank(Code_HB,Num_HB,Code_K_Bank,Code_H_MJ,Code_SF_MJ,BGN) values (6302,'2002',63,'6307',Null,1)")
        Dim P = Show(New Frm_K_Posht)
        P.txtCode.Text = "6401" : P.Z_SH1.z_ID = 6302 : P.Z_SH2.z_ID = 6301 : P.txt_Babat.Text = "انتقال"
        P.z_Price1.z_Price = 300000 : P.Z_Price2.z_Price = 5000
        Save(P.CmdSave)
        Assert.Contains("کارمزد", E_Error.Last_Message)
        P.Z_SH1.z_ID = 6301 : P.Z_SH2.z_ID = 6302
        Save(P.CmdSave)
        P.Close()
        Dim KS As Long = Val(Scalar("Select Code_KS From K_Poshtiban Where Code_PS = 6401") & "")
        Assert.True(KS > 0, E_Error.Last_Message)
        Assert.Equal(305000L, CLng(Scalar("Select Bes From K_SSanad Where Code_H = '6301' And Code_KS = " & KS)))
        Assert.Equal(5000L, CLng(Scalar("Select Bed From K_SSanad Where Code_H = '6305' And Code_KS = " & KS)))
        Assert.Equal(300000L, CLng(Scalar("Select Bed From K_SSanad Where Code_H = '6307' And Code_KS = " & KS)))
        Assert.Equal(New Long() {305000, 305000}, Posted(KS))
        P = Show(New Frm_K_Posht, 6401)
        Assert.Equal(5000L, CLng(P.Z_Price2.z_Price))
        P.Z_Price2.z_Price = 0
        Save(P.CmdSave)
        P.Close()
        Assert.Equal(New Long() {300000, 300000}, Posted(KS))
    End Sub
#End Region

#Region " Cheque operations (64xx) "
    ' A cheque of our book issued for Price, with its voucher; its Code_Check.
    Private Shared Function Issue(ByVal Nth As Integer, ByVal Price As Long, Optional ByVal Due As String = Nothing) As Long
        Dim Code As Long = Scalar("Select Min(Code_Check) From K_Check_S Where Code_KD = 6301") + Nth
        Dim Frm = Show(New Frm_K_C_Sodor, Code)
        Frm.z_Price1.z_Price = Price : Frm.txt_Babat.Text = "اجاره"
        If Due <> Nothing Then Frm.Z_Date2.Text = Due
        Line(Frm.Z_Multi1, "6305")
        Save(Frm.CmdSave)
        Frm.Close()
        Return Code
    End Function

    ' Cheque operations as MDL_K_Vosol opens them: a date outside the period is refused; passing
    ' an issued cheque moves it from the cheques-payable side to the bank account, returning one
    ' reverses its voucher; each posts a balanced voucher and marks the cheque.
    <Fact>
    Public Sub Issued_Cheques_Passed_And_Returned_Post_Their_Vouchers()
        Fixture()
        For Each Noe As mdls_Khazaneh.Zen_Noe_Check In {mdls_Khazaneh.Zen_Noe_Check.c_Pass, mdls_Khazaneh.Zen_Noe_Check.c_Barghasht}
            Dim Code As Long = Issue(If(Noe = mdls_Khazaneh.Zen_Noe_Check.c_Pass, 0, 1), 500000)
            Dim KS0 As Long = Scalar("Select Code_KS From K_Check_S Where Code_Check = " & Code)
            Dim V As New Frm_K_Vosol(Noe, 0, Nothing)
            Show(V, Code)
            Assert.Equal(500000L, CLng(V.z_Price1.z_Price))
            V.Z_Date1.Text = "1300/01/01"
            Save(V.CmdSave)
            Assert.Contains("تاريخ", E_Error.Last_Message)
            V.Z_Date1.Text = Dore_S_Date : V.txt_Matn.Text = "آزمون"
            Save(V.CmdSave)
            V.Close()
            Assert.Equal(CInt(Noe), CInt(Scalar("Select Code_K_Noe From K_Check_S Where Code_Check = " & Code)))
            Dim KS As Long = Scalar("Select Code_KS From K_Check_S Where Code_Check = " & Code)
            Assert.NotEqual(KS0, KS)
            Assert.Equal(New Long() {500000, 500000}, Posted(KS))
            If Noe = mdls_Khazaneh.Zen_Noe_Check.c_Pass Then
                Assert.Equal(500000L, CLng(Scalar("Select Bes From K_SSanad Where Code_H = '6301' And Code_KS = " & KS)))
            Else
                Assert.Equal(500000L, CLng(Scalar("Select Bes From K_SSanad Where Code_H = '6305' And Code_KS = " & KS)))
            End If
        Next
    End Sub
    ' A received cheque 64xx into cash box 6302, saved with its voucher as a person does.
    Private Shared Sub Receive(ByVal Code As Long, ByVal Price As Long)
        If Scalar("Select Code_HS From K_Sandogh Where Code_HS = 6302") Is Nothing Then Must_Run("Insert into K_Sandogh (Code_HS,Onvan_HS,Name_HS,Min_Price,Max_Price,Code_H_SMJ,Code_SF_SMJ,Code_H_SAD,Code_SF_SAD,Code_H_SEN,Code_SF_SEN,BGN,Code_H_DG,Code_SF_DG,Code_Shobe) values (6302,'صندوق چك','',0,0,'6301',Null,'6302',Null,'6303',Null,1,Null,Null,Null)")
        Dim V = Show(New Frm_K_V_Check)
        V.txtCode.Text = Code : V.txt_Hesab.Text = "778899" : V.Z_Bank.z_ID = 63 : V.txt_Serial.Text = CStr(Code * 1000 + 1)
        V.Z_Sandogh.z_ID = 6302 : V.txt_Babat.Text = "فروش"
        V.z_Price1.z_Price = Price
        Line(V.Z_Multi1, "6306")
        Save(V.CmdSave)
        V.Close()
        Assert.True(Scalar("Select Code_VC From K_V_Check Where Code_VC = " & Code) IsNot Nothing, E_Error.Last_Message)
    End Sub

    ' A received cheque handed to the bank (V_Hesab) as its list opens Frm_K_V_Bank: without a bank
    ' account it is refused; with one the cheque leaves the cash box for the bank's cheques-at-bank
    ' ledger, and the cheque is marked.
    <Fact>
    Public Sub Received_Cheque_To_The_Bank_Posts_Its_Voucher()
        Fixture()
        Receive(6401, 300000)
        Dim B As New Frm_K_V_Bank(False)
        B.TableName = CStr(CInt(mdls_Khazaneh.Zen_Noe_Check.V_Hesab))
        Show(B, 6401)
        Assert.Equal(300000L, CLng(B.z_Price1.z_Price))
        B.Z_Date_B.Text = Dore_S_Date
        Save(B.CmdSave)
        Assert.Contains(B.Z_SH1.z_Caption.Trim, E_Error.Last_Message)   ' no bank account
        B.Z_SH1.z_ID = 6301
        Save(B.CmdSave)
        B.Close()
        Assert.True(CInt(mdls_Khazaneh.Zen_Noe_Check.V_Hesab) = CInt(Scalar("Select Code_K_Noe From K_V_Check Where Code_VC = 6401")), E_Error.Last_Message)
        Dim KS As Long = Scalar("Select Code_KS From K_V_Check Where Code_VC = 6401")
        Assert.Equal(New Long() {300000, 300000}, Posted(KS))
        Assert.Equal(300000L, CLng(Scalar("Select Bed From K_SSanad Where Code_H = '6303' And Code_KS = " & KS)))
        ' Reopened as the list edits it, the transfer shows and keeps its stored date, not today's.
        B = New Frm_K_V_Bank(True)
        B.TableName = CStr(CInt(mdls_Khazaneh.Zen_Noe_Check.V_Hesab))
        Show(B, 6401)
        Assert.Equal(Dore_S_Date, B.Z_Date_B.Text)
        Save(B.CmdSave)
        B.Close()
        Assert.Equal(Dore_S_Date, Scalar("Select Date_KS From K_Sanad Where Code_KS = " & KS) & "")
    End Sub

    ' The received cheques' operations from the menu item "عمليات چكهاي دريافتي", on the cheque chosen
    ' in its list: handed to the bank, then passed there; each marks the cheque and posts its balanced
    ' voucher, the pass into the bank account's own ledger.
    <Fact>
    Public Sub Received_Cheque_Operations_Run_From_The_Menu()
        Fixture()
        Receive(6403, 400000)
        Dim State = Function() CInt(Scalar("Select Code_K_Noe From K_V_Check Where Code_VC = 6403"))
        Dim To_Bank As Integer
        With_Dialog(Of Frm_K_MSH)(Sub(L)
                                      Dim Pick = Sub() L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_VC").Value & "") = 6403).Cells(0)
                                      Pick()
                                      With_Dialog(Of Frm_K_V_Bank)(Sub(B)
                                                                       B.Z_Date_B.Text = Dore_S_Date : B.Z_SH1.z_ID = 6301
                                                                       Save(B.CmdSave)
                                                                   End Sub, Sub() L.Mt_V_Hesab.PerformClick())
                                      To_Bank = State()
                                      Pick()
                                      With_Dialog(Of Frm_K_Vosol)(Sub(V)
                                                                      V.Z_Date1.Text = Dore_S_Date
                                                                      Save(V.CmdSave)
                                                                  End Sub, Sub() L.Mt_V_Vosol.PerformClick())
                                      L.Close()
                                  End Sub, Sub() Sarresid.My.MyProject.Forms.MdiMainForm.Mt_K_C_Daryaft_Edit.PerformClick())
        Assert.True(CInt(mdls_Khazaneh.Zen_Noe_Check.V_Hesab) = To_Bank, E_Error.Last_Message)
        Assert.Equal(CInt(mdls_Khazaneh.Zen_Noe_Check.V_Hesab_Vosol), State())
        Dim KS As Long = Scalar("Select Code_KS From K_V_Check Where Code_VC = 6403")
        Assert.Equal(New Long() {400000, 400000}, Posted(KS))
        Assert.Equal(400000L, CLng(Scalar("Select Bed From K_SSanad Where Code_H = '6301' And Code_KS = " & KS)))
    End Sub

    ' The bank calendar from the menu opens the note of the chosen row's date, which keeps what is
    ' written there for that date.
    <Fact>
    Public Sub Bank_Calendar_Opens_The_Note_Of_Its_Date()
        Fixture()
        Issue(0, 100000, "1405/02/11")
        Must_Run("Delete From K_Yaddasht Where Date_Y = '1405/02/11'")
        Dim Note As String = Nothing
        With_Dialog(Of Frm_K_G_Taghvim)(Sub(X)
                                            X.DGW.CurrentCell = X.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells("Date_V").Value = "1405/02/11").Cells(0)
                                            With_Dialog(Of Frm_K_Yaddasht)(Sub(Y)
                                                                               Y.txtMatn.Text = "سررسيد اجاره"
                                                                               Y.CmdSave.PerformClick()
                                                                           End Sub, Sub() X.CmdYaddasht.PerformClick())
                                            With_Dialog(Of Frm_K_Yaddasht)(Sub(Y)
                                                                               Note = Y.txtMatn.Text
                                                                               Y.Close()
                                                                           End Sub, Sub() X.CmdYaddasht.PerformClick())
                                            X.Close()
                                        End Sub, Sub() Sarresid.My.MyProject.Forms.MdiMainForm.Mt_K_G_Taghvim.PerformClick())
        Assert.Equal("سررسيد اجاره", Scalar("Select Matn_Y From K_Yaddasht Where Date_Y = '1405/02/11'") & "")
        Assert.Equal("سررسيد اجاره", Note)
    End Sub

    ' An issued cheque reopened from its list and edited: its text and due date change, its
    ' voucher is updated in place (no second voucher) and stays balanced.
    <Fact>
    Public Sub Issued_Cheque_Edited_Keeps_Its_Voucher()
        Fixture()
        Dim Code As Long = Issue(0, 500000)
        Dim KS As Long = Scalar("Select Code_KS From K_Check_S Where Code_Check = " & Code)
        Dim Frm = Show(New Frm_K_C_Sodor, Code)
        Assert.Equal(500000L, CLng(Frm.z_Price1.z_Price))
        Assert.Equal(0L, CLng(Frm.txtMande.z_Price))                  ' its lines are back in the grid
        Frm.txt_Babat.Text = "اجاره دي" : Frm.Z_Date2.Text = "1405/11/01"
        Save(Frm.CmdSave)
        Frm.Close()
        Assert.Equal("اجاره دي", Scalar("Select Babat From K_Check_S Where Code_Check = " & Code) & "")
        Assert.Equal("1405/11/01", Scalar("Select Date_V From K_Check_S Where Code_Check = " & Code) & "")
        Assert.Equal(KS, CLng(Scalar("Select Code_KS From K_Check_S Where Code_Check = " & Code)))
        Assert.Equal(1L, CLng(Scalar("Select Count(*) From K_Sanad Where Code_Check = " & Code)))
        Assert.Equal(New Long() {500000, 500000}, Posted(KS))
        ' Of the fourth kind (its due date open) the cheque keeps its due date, as its voucher does.
        Frm = Show(New Frm_K_C_Sodor, Code)
        Frm.ComboBox1.SelectedIndex = 3 : Frm.Z_Date2.Text = "1405/12/01"
        Save(Frm.CmdSave)
        Frm.Close()
        Assert.Equal("1405/12/01", Scalar("Select Date_KV From K_Sanad Where Code_KS = " & KS) & "")
        Assert.Equal("1405/12/01", Scalar("Select Date_V From K_Check_S Where Code_Check = " & Code) & "")
    End Sub
#End Region

#Region " Settings, calendar, reports, alerts, next period "
    ' The treasury settings: a voucher text and a state colour saved and read back by the form; the
    ' colour of bounced cheques also colours the bounced ones passed on or at the bank.
    <Fact>
    Public Sub Treasury_Settings_Saved_And_Read_Back()
        Fixture()
        Dim S = Show(New Frm_K_Setting)
        Dim Old As String = S.Sharh_VR_Fish.Text, Old_C As Color = S.C_114.BackColor
        Try
            S.Sharh_VR_Fish.Text = "واريز @CODE@ آزمون" : S.C_114.BackColor = Color.FromArgb(1, 2, 3)
            S.CmdSave.PerformClick()
            S.Close()
            S = Show(New Frm_K_Setting)
            Assert.Equal("واريز @CODE@ آزمون", S.Sharh_VR_Fish.Text)
            Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, S.C_114.BackColor.ToArgb)
            Assert.Equal(ColorTranslator.ToWin32(Color.FromArgb(1, 2, 3)), CInt(Scalar("Select Color_K_Noe From K_Noe Where Code_K_Noe = 134")))
        Finally
            S.Sharh_VR_Fish.Text = Old : S.C_114.BackColor = Old_C
            S.CmdSave.PerformClick()
            S.Close()
        End Try
    End Sub

    ' The bank calendar, as the issued-cheque form opens it for a due date: it lists the due
    ' cheques on their dates and hands back the date of the row picked, the first due on or after
    ' the date it was opened with.
    <Fact>
    Public Sub Bank_Calendar_Lists_Due_Cheques_And_Hands_Back_A_Date()
        Fixture()
        Dim C1 As Long = Issue(0, 100000, "1405/02/10"), C2 As Long = Issue(1, 200000, "1405/03/20")
        Dim Rows As New List(Of String), Picked As String = Nothing
        With_Dialog(Of Frm_K_G_Taghvim)(Sub(X)
                                            For Each R As DataGridViewRow In X.DGW.Rows
                                                Rows.Add(R.Cells("Date_V").Value & "|" & R.Cells("Code").Value & "|" & R.Cells("Price").Value)
                                            Next
                                            X.CmdSelect.PerformClick()
                                        End Sub, Sub() Picked = MDL_K_Taghvim(Nothing, "1405/03/01"))
        Assert.Contains("1405/02/10|" & C1 & "|100000", Rows)
        Assert.Contains("1405/03/20|" & C2 & "|200000", Rows)
        Assert.Equal("1405/03/20", Picked)
    End Sub

    ' The treasury reports: the issued cheques, and the received ones through their own filter
    ' form (bank 63 only), each in the preview with its totals.
    <Fact>
    Public Sub Reports_List_The_Cheques_With_Their_Sums()
        Fixture()
        Issue(0, 500000) : Issue(1, 250000)
        Receive(6401, 300000) : Receive(6402, 200000)
        Dim R = Show(New Frm_K_G_Report)
        Dim P As Frm_Prv = Nothing
        Dim Take = Sub(X As Frm_Prv)
                       P = X
                       X.Close()
                   End Sub
        With_Dialog(Of Frm_Prv)(Take, Sub() R.CmdReport.PerformClick())
        Assert.Equal(750000L, P.Report.Select("Code_KD = 6301").Sum(Function(X) CLng(X("Price"))))
        R.CMB_Report.SelectedIndex = 1
        P = Nothing
        With_Dialog(Of Frm_Prv)(Take, Sub() With_Dialog(Of Frm_K_G_Report_CV)(Sub(X)
                                                                            X.CHB_Sarfasl.Checked = True : X.Z_Bank1.z_ID = 63 : X.Z_Bank2.z_ID = 63
                                                                            X.CmdReport.PerformClick()
                                                                            X.Close()
                                                                        End Sub, Sub() R.CmdReport.PerformClick()))
        R.Close()
        Assert.True(P IsNot Nothing, E_Error.Last_Message)
        Assert.Equal(2, P.Report.Rows.Count)
        Assert.Equal(500000D, CDec(P.Sum_Row()(P.Report.Columns("Price").Ordinal)))
    End Sub

    ' The due-cheque alert lists a cheque due today, not one due later.
    <Fact>
    Public Sub Alert_Lists_A_Cheque_Due_Now()
        Fixture()
        Dim Now_C As Long = Issue(0, 100000, MeDate), Later As Long = Issue(1, 100000, "1499/01/01")
        MDL_K_Alert(Nothing)
        Dim A As Frm_K_Alert = Application.OpenForms.OfType(Of Frm_K_Alert).Last
        Application.DoEvents()
        Dim Codes As List(Of Long) = A.DGW.Rows.Cast(Of DataGridViewRow).Select(Function(X) CLng(X.Cells("Code").Value)).ToList
        A.Close()
        Assert.Contains(Now_C, Codes)
        Assert.DoesNotContain(Later, Codes)
    End Sub

    ' Period 6301 (dates of 1484) with our accounts, which the bank and cash-box rows name, as a
    ' person defines them there.
    Private Shared Sub Period_6301(ByVal Make As Boolean)
        New_Period(6301, "1484", Make, Sub() Must_Run("Insert Into H_Hesab Select * From EHS_Maly_1_1.dbo.H_Hesab Where Code_H Like '63%'"))
    End Sub

    ' An open issued cheque carried to the next period: listed first, then closed here (BGN 10)
    ' and open there with its treasury voucher.
    <Fact>
    Public Sub Open_Cheque_Carried_To_The_Next_Period()
        Fixture()
        Period_6301(True)
        Try
            Dim Code As Long = Issue(0, 500000)
            Dim D = Show(New Frm_K_Dore)
            Assert.Contains(D.DGW.Rows.Cast(Of DataGridViewRow), Function(X) Val(X.Cells(1).Value & "") = Code)
            D.CMB_Dore.SelectedIndex = D.CMB_Dore.FindString("دوره 6301")
            E_Error.Answer = MsgBoxResult.Yes
            D.CmdSave.PerformClick()
            E_Error.Answer = MsgBoxResult.Ok
            D.Close()
            Assert.True(10 = CInt(Scalar("Select BGN From K_Check_S Where Code_Check = " & Code)), E_Error.Last_Message)
            Dim KS As Object = Scalar("Select Code_KS From EHS_Maly_1_6301.dbo.K_Check_S Where BGN = 1 And Code_Check = " & Code)
            Assert.True(KS IsNot Nothing, E_Error.Last_Message)
            Assert.Equal(500000L, CLng(Scalar("Select Sum(Bes) From EHS_Maly_1_6301.dbo.K_SSanad Where Code_KS = " & KS)))
        Finally
            Period_6301(False)
        End Try
    End Sub
#End Region

End Class
