' Drives the accounting menu's forms as a user would, by filling their fields, clicking their
' buttons and typing into their grids, and then checks the rows left in the database or the
' message the program last raised. Most tests start from Open or Open73, which clear their code
' ranges from the tables they touch and rebuild the three-account chart, with or without two final
' vouchers, so that no test depends on another's leftovers. Question boxes are answered by setting
' E_Error.Answer before the click and putting it back to Ok after it. Modal windows are reached by
' a Windows Forms timer that finds the window while it waits, reads or works it, and closes it so
' the blocked call can return. Tests that need a second period build period 7301 and remove it
' again in a Finally block.
Imports Sarresid

' The accounting menu's jobs on the sample period, behind the lock, through the forms the
' menu opens. Records of these tests use codes 72xx: level 72, group 72, accounts 7201 and 7202,
' vouchers 7201 to 7203. The first level is four digits long (as the other jobs' accounts are).
Public Class AccountingJobsTests

    ''' <summary>
    ''' Every setup and cleanup statement goes through here, so a statement the database refuses
    ''' fails the test at once, with the SQL text itself as the failure message.
    ''' </summary>
    Private Shared Sub Must_Run(ByVal Sql As String)
        Assert.True(E_Data.Sql_Command(Load_Form, Sql), Sql)
    End Sub
    ''' <summary>
    ''' Returns the first value of the query; the tests read Nothing as "no such row", as the
    ''' Assert.Null checks on removed vouchers rely on.
    ''' </summary>
    Private Shared Function Scalar(ByVal Sql As String) As Object
        Return E_Data.Find_Data(Load_Form, Sql)
    End Function

    ' The chart: 7201 cash (a balance-sheet group), 7202 sales (an income group), 7203 rent (an
    ' expense group); and two balanced final vouchers: 7201 (7201 Dr 500 / 7202 Cr 500) and 7202
    ' (7203 Dr 200 / 7201 Cr 200).
    Private Shared Sub Open(Optional ByVal With_Vouchers As Boolean = True)
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        ' Lines go before voucher heads, heading links before accounts, accounts before groups and
        ' groups before the level, so each table is emptied before the rows it names by code; the
        ' voucher range reaches 7399 because the 73xx tests post on these same accounts.
        Must_Run("Delete From HS_SSanad Where Code_S Between 7201 And 7399") ' 73xx: the other jobs' vouchers on these accounts
        Must_Run("Delete From HS_Sanad Where Code_S Between 7201 And 7399")
        Must_Run("Delete From H_Sarfasl_H Where Code_H Like '72%'")
        Must_Run("Delete From H_Hesab Where Code_H Like '72%'")
        Must_Run("Delete From H_Groh Where Code_Groh Between 7201 And 7299")
        Must_Run("Delete From H_Sotoh Where Code_Sath = 72")
        ' Level 1 is added only when the period lacks it, since every account written below sits
        ' on level 1.
        If Scalar("Select Code_Sath From H_Sotoh Where Code_Sath = 1") Is Nothing Then Must_Run("Insert Into H_Sotoh Values(1,'كل',4,0)")
        MDL_Hesab_Sotoh_Load(Load_Form)
        ' For i = 2, for example, this writes group 7202 with the value 3 (the same Noe_Taraz an
        ' income group gets in the level and group test) and account '7202', whose Code_GH and
        ' Code_HT are also '7202', on level 1 in group 7202.
        For i As Integer = 1 To 3
            Must_Run("Insert Into H_Groh Values(720" & i & ",'گروه 720" & i & "',1," & {1, 3, 4}(i - 1) & ")")
            Must_Run("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath,Code_Groh) Values('720" & i & "','حساب 720" & i & "','720" & i & "','720" & i & "',1,720" & i & ")")
        Next
        ' Open(False) stops here with the bare chart, for the tests that write their own vouchers.
        If Not With_Vouchers Then Exit Sub
        ' Each voucher is closed once saved; its lines are typed in the order given, each as
        ' account, debit, credit.
        Voucher(7201, {New Object() {"7201", 500, 0}, New Object() {"7202", 0, 500}}).Close()
        Voucher(7202, {New Object() {"7203", 200, 0}, New Object() {"7201", 0, 200}}).Close()
    End Sub

    ' The report window (Frm_HS_Prv, or the report form named Name) opens modal: a timer reads the
    ' rows of its last grid and closes it.
    Private Shared Function Report(ByVal Run As Action, Optional ByVal Name As String = Nothing) As DataTable
        ' T stays Nothing unless the timer found the window, and the assert below turns that into
        ' a failure carrying the program's last error message.
        Dim T As DataTable = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the message loop
        ' of the modal window that Run opens; this is how the code reaches the window while Run
        ' has not yet returned.
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                For Each Fm As Form In Application.OpenForms
                                    If TypeOf Fm Is Frm_HS_Prv Or Fm.Name = Name Then
                                        Tm.Stop()
                                        ' Every grid found is copied in turn and the last one
                                        ' wins; Copy gives rows that no longer belong to the
                                        ' form's table, so they stay readable after the form
                                        ' closes.
                                        For Each G As DataGridView In Grids(Fm)
                                            T = CType(G.DataSource, DataTable).Copy
                                        Next
                                        ' Closing ends the modal loop so Run returns; Exit For
                                        ' leaves the OpenForms scan right after the close has
                                        ' changed that collection.
                                        Fm.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        Tm.Start()
        Run()
        ' Stopped again for the case where Run returned without the window ever opening.
        Tm.Stop()
        Assert.True(T IsNot Nothing, "no report: " & E_Error.Last_Message)
        Return T
    End Function
    ''' <summary>
    ''' Collects the grids under C depth first in control order; the child controls of a grid itself
    ''' are not searched.
    ''' </summary>
    Private Shared Function Grids(ByVal C As Control) As IEnumerable(Of DataGridView)
        Dim L As New List(Of DataGridView)
        For Each X As Control In C.Controls
            If TypeOf X Is DataGridView Then L.Add(X) Else L.AddRange(Grids(X))
        Next
        Return L
    End Function
    Private Shared Function Row(ByVal T As DataTable, ByVal Col As String, ByVal Value As String) As DataRow
        ' Returns the first row whose column equals Value compared as text, or Nothing when none
        ' does; callers index the result directly, so a missing account fails the test with a
        ' NullReferenceException.
        Return T.Select(Col & " = '" & Value & "'").FirstOrDefault
    End Function

    ' Types the lines into the list editor's grid (Frm_HS_Sanad_L) as a person does, then saves it as final.
    Private Shared Function Voucher(ByVal Code_S As Long, ByVal Lines As Object()()) As Frm_HS_Sanad_L
        Dim S As New Frm_HS_Sanad_L(0, 0)
        S.Show()
        S.txtCode.Text = Code_S
        S.Z_Date1.Text = Dore_S_Date
        S.txtSharh.Text = "سند " & Code_S
        ' Index 2 is the final state the helper's heading names; the copy test picks index 0
        ' instead.
        S.ComboBox1.SelectedIndex = 2
        Dim G As Janus.Windows.GridEX.GridEX = S.MSH.Grid
        For Each L As Object() In Lines
            ' The grid's last row is its blank new row: each line is typed there, and UpdateData
            ' commits it so the next line again finds a fresh last row.
            Dim R As Integer = G.Rows.Count - 1
            ' Each pair is a column caption and the text typed into that cell: account code,
            ' description, debit, credit.
            For Each C As Object() In {New Object() {"کد حساب", L(0)}, New Object() {"شرح", "ثبت"}, New Object() {"بدهکار", L(1)}, New Object() {"بستانکار", L(2)}}
                G.CurrentCell = G.Rows(R).Cells(C(0))
                Assert.True(G.BeginEdit(True))
                G.EditTextBox.Text = C(1)
                G.EndEdit()
            Next
            ' A False result from committing the line fails the test with the program's last
            ' message.
            Assert.True(G.UpdateData(), E_Error.Last_Message)
        Next
        ' The form is returned still open, so the caller can edit it further or close it and
        ' answer its questions.
        S.CmdSave.PerformClick()
        Return S
    End Function

#Region "Chart of accounts"
    <Fact>
    Public Sub Level_Group_And_Account_Save_Through_Their_Forms()
        Open(False)
        Dim L As New Frm_H_Sotoh
        L.Show()
        ' Level 72 with a length of 2; it is removed again as soon as its stored length has been
        ' checked.
        L.TextBox1.Text = "72" : L.TextBox2.Text = "سطح 72" : L.TextBox3.Text = "2"
        L.CmdSave.PerformClick()
        L.Close()
        Assert.Equal(2, CInt(Scalar("Select Len_Sath From H_Sotoh Where Code_Sath = 72")))
        Must_Run("Delete From H_Sotoh Where Code_Sath = 72")
        Dim G As New Frm_H_Groh
        G.Show()
        G.TextBox1.Text = "7204" : G.TextBox2.Text = "گروه 7204"
        ' ComboBox2 index 2 is stored as Noe_Taraz 3, as the assert below reads back.
        G.ComboBox1.SelectedIndex = 0 : G.ComboBox2.SelectedIndex = 2 ' income
        G.CmdSave.PerformClick()
        G.Close()
        Assert.Equal(3, CInt(Scalar("Select Noe_Taraz From H_Groh Where Code_Groh = 7204")))
        ' Code_Sath 1 and MaxLen 4 put the new account on the four-digit first level.
        Dim H As New Frm_H_Hesab_New With {.Code_Sath = 1, .MaxLen = 4}
        H.Show()
        H.TextBox3.Text = "7204" : H.TextBox4.Text = "فروش 7204" : H.Z_SH1.z_ID = 7204
        H.CmdSave.PerformClick()
        Assert.Equal(7204, CInt(Scalar("Select Code_Groh From H_Hesab Where Code_H = '7204'")))
        ' The function gives the account the kind of its group, so 7204 gets 3 from group 7204;
        ' Trim drops any padding of the returned text.
        Assert.Equal("3", Trim(Scalar("Select dbo.H_Noe_G_Taraz('7204')")))
        H.Close()
        ' The account is removed before its group, in the same order Open uses.
        Must_Run("Delete From H_Hesab Where Code_H = '7204'")
        Must_Run("Delete From H_Groh Where Code_Groh = 7204")
    End Sub
#End Region

#Region "Vouchers"
    <Fact>
    Public Sub Voucher_Saves_Balanced_And_Refuses_Unbalanced()
        Open()
        ' The two vouchers of Open give 500 + 200 = 700 on each side.
        Assert.Equal(700.0, Val(Scalar("Select Sum(Bed) From HS_SSanad Where Code_S In (7201,7202)")))
        Assert.Equal(700.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S In (7201,7202)")))
        ' These pin the BGM and Source values that a final save from the list editor writes.
        Assert.Equal(10, CInt(Scalar("Select BGM From HS_Sanad Where Code_S = 7201")))
        Assert.Equal(90, CInt(Scalar("Select Min(Source) From HS_SSanad Where Code_S = 7201")))
        ' Cleared so that the message checked below can only come from this save.
        E_Error.Last_Message = Nothing
        ' A 300 debit against a 100 credit does not balance, so the save raises its message and
        ' writes no head row.
        Dim U As Frm_HS_Sanad_L = Voucher(7203, {New Object() {"7201", 300, 0}, New Object() {"7202", 0, 100}})
        Assert.Equal("سند شما تراز نمي باشد", E_Error.Last_Message)
        Assert.Null(Scalar("Select Code_S From HS_Sanad Where Code_S = 7203"))
        E_Error.Answer = MsgBoxResult.Yes ' its unsaved lines ask before the voucher closes
        U.Close()
        E_Error.Answer = MsgBoxResult.Ok
        Assert.Equal("اين سند ذخيره نشده است آيا مايل به خروج هستيد؟", E_Error.Last_Message)
        ' A line typed in and then edited keeps the edit, and a line deleted in the grid (Delete, Yes)
        ' stays deleted, when the voucher is saved.
        U = Voucher(7203, {New Object() {"7201", 300, 0}, New Object() {"7202", 0, 100}, New Object() {"7203", 0, 50}})
        ' The grid now holds row 0 Dr 300 on 7201, row 1 Cr 100 on 7202, row 2 Cr 50 on 7203, then
        ' the new row.
        Dim G As Janus.Windows.GridEX.GridEX = U.MSH.Grid
        G.CurrentCell = G.Rows(1).Cells("بستانکار")
        Assert.True(G.BeginEdit(True))
        G.EditTextBox.Text = "300"
        Assert.True(G.UpdateData(), E_Error.Last_Message)
        ' With row 1 raised to 300 the credit total becomes 300 + 50 = 350.
        Assert.Equal(350.0, U.TxtBes.z_Price)
        G.CurrentCell = G.Rows(2).Cells("کد حساب")
        E_Error.Answer = MsgBoxResult.Yes
        ' The grid's non-public key handler is called by reflection with Delete, as a key press
        ' would reach it; Yes answers the delete question, and the credit total drops back to 300.
        GetType(Janus.Windows.GridEX.GridEX).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(G, {New KeyEventArgs(Keys.Delete)})
        E_Error.Answer = MsgBoxResult.Ok
        Assert.Equal(300.0, U.TxtBes.z_Price)
        U.CmdSave.PerformClick()
        U.Close()
        ' The saved voucher matches the grid: 300 on each side, and no line for the deleted 7203
        ' row.
        Assert.Equal(300.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7203")))
        Assert.Null(Scalar("Select Code_H From HS_SSanad Where Code_S = 7203 And Code_H = '7203'"))
    End Sub
    <Fact>
    Public Sub Copy_Print_And_Make_Permanent()
        Open()
        Dim C As New Frm_HS_Copy
        C.Show()
        ' Copies voucher 7201 into a new voucher 7203; the 500 debit below shows that its lines
        ' came across.
        C.Z_SH1.z_ID = 7201 : C.txtCode.Text = "7203" : C.txtSharh.Text = "كپي" : C.Z_Date1.Text = Dore_S_Date
        C.ComboBox1.SelectedIndex = 0 ' personal
        C.CmdSave.PerformClick()
        C.Close()
        Assert.Equal(500.0, Val(Scalar("Select Sum(Bed) From HS_SSanad Where Code_S = 7203")))
        Dim P As New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Print)
        P.Show()
        P.txtSanad1.Text = "7201" : P.txtSanad2.Text = "7203"
        ' The print job's window is the report form named HS_S_SA rather than Frm_HS_Prv, so its
        ' name is passed to Report.
        Dim T As DataTable = Report(Sub() P.CmdSave.PerformClick(), "HS_S_SA")
        P.Close()
        Assert.Equal(3, T.Rows.Count)
        ' 7203 is not final: the range is refused as a whole.
        Dim D As New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Daem)
        D.Show()
        D.txtSanad1.Text = "7201" : D.txtSanad2.Text = "7203"
        D.CmdSave.PerformClick()
        Assert.Equal("در اين محدوده سند قطعي نشده وجود دارد", E_Error.Last_Message)
        ' Narrowed to the two final vouchers, the range passes, and its question is answered Yes.
        D.txtSanad2.Text = "7202"
        E_Error.Answer = MsgBoxResult.Yes
        D.CmdSave.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        D.Close()
        ' Both vouchers now carry BGM 20, where the final save had written 10.
        Assert.Equal(20, CInt(Scalar("Select Min(BGM) From HS_Sanad Where Code_S In (7201,7202)")))
        ' A permanent voucher opens read-only.
        Dim S As New Frm_HS_Sanad(7201, 0)
        S.Show()
        Assert.False(S.CmdSave.Visible)
        S.Close()
    End Sub
#End Region

#Region "Reports"
    <Fact>
    Public Sub Journal_Lists_Every_Line_Of_The_Final_Vouchers()
        Open()
        Dim Fm As New Frm_HS_G_Rozname
        Fm.Show()
        Fm.CHB_Sanad.Checked = True : Fm.txtSanad1.Text = "7201" : Fm.txtSanad2.Text = "7202"
        Dim T As DataTable = Report(Sub() Fm.CmdReport.PerformClick())
        Fm.Close()
        Assert.Equal(5, T.Rows.Count) ' four lines and the sum
        ' Row 4 is the sum row: 500 + 200 on each side.
        Assert.Equal(700.0, Val(T.Rows(4)("Bed")))
        Assert.Equal(700.0, Val(T.Rows(4)("Bes")))
    End Sub

    <Fact>
    Public Sub Ledger_Of_An_Account_Runs_Its_Balance()
        Open()
        Dim Fm As New Frm_HS_G_Daftar
        Fm.Show()
        Fm.Z_Hesab1.z_ID = "7201"
        Fm.CHB_Sanad.Checked = True : Fm.txtSanad1.Text = "7201" : Fm.txtSanad2.Text = "7202"
        Dim T As DataTable = Report(Sub() Fm.CmdReport.PerformClick())
        Fm.Close()
        ' The row before the last carries the balance after both vouchers: 500 Dr less 200 Cr
        ' leaves 300, with the debit-side marker asserted below.
        Dim Last As DataRow = T.Rows(T.Rows.Count - 2)
        Assert.Equal(300.0, Val(Last("Mande")))
        Assert.Equal("بد", Last("Tashkhis"))
    End Sub

    <Fact>
    Public Sub Profit_And_Loss_Nets_Income_Against_Expense()
        Open()
        Dim Fm As New Frm_HS_G_Sod
        Fm.Show()
        Fm.CHB_Sanad.Checked = True : Fm.txtSanad1.Text = "7201" : Fm.txtSanad2.Text = "7202"
        Dim T As DataTable = Report(Sub() Fm.CmdReport.PerformClick())
        Fm.Close()
        ' Income account 7202 shows its 500 credit and expense account 7203 its 200 debit.
        Assert.Equal(500.0, Val(Row(T, "Code_H", "7202")("Bes")))
        Assert.Equal(200.0, Val(Row(T, "Code_H", "7203")("Bed")))
        Dim Sum As DataRow = T.Rows(T.Rows.Count - 1)
        ' The last row's credit less its debit is 500 − 200 = 300.
        Assert.Equal(300.0, Val(Sum("Bes")) - Val(Sum("Bed"))) ' the net profit
    End Sub

    <Fact>
    Public Sub Trial_Balance_Shows_The_Vouchers_Sums()
        Open()
        Dim Fm As New Frm_HS_G_Taraz
        Fm.Show()
        Fm.CheckBox1.Checked = True : Fm.Z_Sanad_1.z_ID = 7201 : Fm.Z_Sanad_2.z_ID = 7202
        Dim T As DataTable = Report(Sub() Fm.CmdReport.PerformClick())
        Fm.Close()
        ' Account 7201 has 500 Dr from voucher 7201 and 200 Cr from voucher 7202; the last row
        ' totals 700 on each side.
        Dim R As DataRow = Row(T, "Code_H", "7201")
        Assert.Equal(500.0, Val(R("Bed")))
        Assert.Equal(200.0, Val(R("Bes")))
        Assert.Equal(500.0, Val(Row(T, "Code_H", "7202")("Bes")))
        Assert.Equal(700.0, Val(T.Rows(T.Rows.Count - 1)("Bed")))
        Assert.Equal(700.0, Val(T.Rows(T.Rows.Count - 1)("Bes")))
        ' Ticking the group filter with groups 7201 to 7202 takes the accounts of both groups only.
        Fm = New Frm_HS_G_Taraz
        Fm.Show()
        Fm.CheckBox1.Checked = True : Fm.Z_Sanad_1.z_ID = 7201 : Fm.Z_Sanad_2.z_ID = 7202
        Fm.CHB_Groh.Checked = True : Fm.Z_Groh1.z_ID = 7201 : Fm.Z_Groh2.z_ID = 7202
        T = Report(Sub() Fm.CmdReport.PerformClick())
        Fm.Close()
        ' Groups 7201 and 7202 leave out account 7203: debits are 500 (7201 alone) and credits 200
        ' + 500 = 700 (7201 and 7202).
        Assert.Equal(500.0, Val(T.Rows(T.Rows.Count - 1)("Bed")))
        Assert.Equal(700.0, Val(T.Rows(T.Rows.Count - 1)("Bes")))
    End Sub
#End Region
#Region "Headings, projects and the other jobs (codes 73xx)"
    ' The 72xx chart without vouchers, and none of the 73xx records.
    Private Shared Sub Open73(Optional ByVal With_Vouchers As Boolean = False)
        Open(With_Vouchers)
        ' Heading links are deleted before the headings they name.
        Must_Run("Delete From H_Sarfasl_H Where Code_SF Between 7301 And 7399")
        Must_Run("Delete From H_Sarfasl Where Code_SF Between 7301 And 7399")
        Must_Run("Delete From H_Project Where Code_Pr Between 7301 And 7399")
        Must_Run("Delete From H_Hazineh Where Code_Hz Between 7301 And 7399")
    End Sub

    <Fact>
    Public Sub Heading_Saves_Edits_Links_To_An_Account_And_Lists()
        Open73()
        Dim N As New Frm_H_Sarfasl_New
        N.Show()
        N.TextBox1.Text = "7301" : N.TextBox2.Text = ""
        ' Saving with an empty name is refused with a message built from the caption of Label2.
        N.CmdSave.PerformClick()
        Assert.Equal("لطفا " & Trim(N.Label2.Text) & " را وارد كنيد", E_Error.Last_Message)
        N.TextBox2.Text = "سرفصل 7301"
        N.CmdSave.PerformClick()
        N.Close()
        Assert.Equal("سرفصل 7301", Scalar("Select Name_SF From H_Sarfasl Where Code_SF = 7301"))
        ' TableCode opens the same form on heading 7301 for editing, with its stored name loaded
        ' into TextBox2.
        Dim E As New Frm_H_Sarfasl_New With {.TableCode = 7301}
        E.Show()
        Assert.Equal("سرفصل 7301", E.TextBox2.Text)
        E.TextBox2.Text = "سرفصل 7301 ب"
        E.CmdSave.PerformClick()
        E.Close()
        Assert.Equal("سرفصل 7301 ب", Scalar("Select Name_SF From H_Sarfasl Where Code_SF = 7301"))
        Dim L As New Frm_H_Sarfasl_H_New With {.TableCode = 7301}
        L.Show()
        L.Z_Hesab1.z_ID = "7201"
        L.CmdSave.PerformClick()
        L.Close()
        ' The link's HL key is the account code and the heading code joined by an underscore.
        Assert.Equal("7201_7301", Trim(Scalar("Select HL From H_Sarfasl_H Where Code_SF = 7301")))
        Dim H As New Frm_H_Sarfasl_H With {.TableCode = 7301, .TableName = "سرفصل 7301 ب"}
        H.Show(Load_Form)
        ' The heading's list shows its one linked account, 7201, in the second column.
        Assert.Equal(1, H.DGW.Rows.Count)
        Assert.Equal("7201", Trim(H.DGW.Rows(0).Cells(1).Value))
        H.Close()
        ' The other way round: the headings linked to account 7201, with 7301 in the first column.
        Dim Lst As New Frm_H_Sarfasl With {.TableCode = "7201", .Is_Not_Hesab = False}
        Lst.Show()
        Assert.Equal(1, Lst.DGW.Rows.Count)
        Assert.Equal(7301, CInt(Lst.DGW.Rows(0).Cells(0).Value))
        Lst.Close()
        ' The link is removed through its list, after the program's question.
        Dim D As New Frm_H_Sarfasl_H With {.TableCode = 7301, .TableName = "سرفصل 7301 ب"}
        D.Show(Load_Form)
        E_Error.Answer = MsgBoxResult.Yes
        D.cmdDelete.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        ' The Yes answer lets the delete go through, and the list is reloaded empty.
        Assert.Equal(0, D.DGW.Rows.Count)
        D.Close()
    End Sub

    <Fact>
    Public Sub Project_And_Cost_Centre_Save_Edit_And_Delete_Through_The_Pick_List()
        Open73()
        ' The same two forms serve both tables; each is told which table, code column and name
        ' column to work on.
        For Each T As String() In {New String() {"H_Project", "Code_Pr", "Name_Pr"}, New String() {"H_Hazineh", "Code_Hz", "Name_Hz"}}
            Dim N As New Frm_New_Select With {.Name_Fild = T(0), .Name_ID = T(1), .Name_Name = T(2)}
            N.Show()
            N.TextBox1.Text = "7301" : N.TextBox2.Text = ""
            N.CmdSave.PerformClick()
            Assert.Equal("لطفا " & Trim(N.Label2.Text) & " را وارد كنيد", E_Error.Last_Message)
            N.TextBox2.Text = "مورد 7301"
            N.CmdSave.PerformClick()
            N.Close()
            ' Code_Data opens row 7301 for editing.
            Dim E As New Frm_New_Select With {.Name_Fild = T(0), .Name_ID = T(1), .Name_Name = T(2), .Code_Data = 7301}
            E.Show()
            E.TextBox2.Text = "مورد 7301 ب"
            E.CmdSave.PerformClick()
            E.Close()
            Assert.Equal("مورد 7301 ب", Scalar("Select " & T(2) & " From " & T(0) & " Where " & T(1) & " = 7301"))
            ' SQL_Select names the two columns, code then name, that the pick list shows.
            Dim S As New Frm_Select With {.Name_Fild = T(0), .Name_ID = T(1), .Name_Name = T(2), .SQL_Select = T(1) & " as [كد]," & T(2) & " as [نام]"}
            S.Show()
            ' Typing into TextBox1 filters the list down to the one row with the edited name.
            S.TextBox1.Text = "7301 ب"
            Assert.Equal(1, S.DGW.Rows.Count)
            ' A cell of that row is made current so that the delete acts on it.
            S.DGW.CurrentCell = S.DGW.Rows(0).Cells(1)
            E_Error.Answer = MsgBoxResult.Yes
            S.cmdDelete.PerformClick()
            E_Error.Answer = MsgBoxResult.Ok
            Assert.Equal(0, S.DGW.Rows.Count)
            S.Close()
            Assert.Null(Scalar("Select " & T(1) & " From " & T(0) & " Where " & T(1) & " = 7301"))
        Next
    End Sub
    <Fact>
    Public Sub Settings_Save_And_Load_Again()
        Open73()
        Dim S As New Frm_HS_Setting
        S.Show()
        ' The original values are kept so the test can write them back through the same form,
        ' leaving the setting as it was.
        Dim Old As Object() = {S.Checkbox2.Checked, S.txt_Eft.Value, S.NotTaraz.BackColor}
        S.Checkbox2.Checked = Not Old(0) : S.txt_Eft.Value = "7301" : S.NotTaraz.BackColor = Color.FromArgb(1, 2, 3)
        S.CmdSave.PerformClick()
        S.Close()
        Dim R As New Frm_HS_Setting
        R.Show()
        Assert.Equal(Not Old(0), R.Checkbox2.Checked)
        Assert.Equal("7301", Trim(R.txt_Eft.Value))
        ' The colour is stored as a Win32 value: red 1, green 2, blue 3 give 1 + 2×256 + 3×65536 =
        ' 197121.
        Assert.Equal(ColorTranslator.ToWin32(Color.FromArgb(1, 2, 3)), CInt(Scalar("Select NotTaraz From HS_Setting")))
        R.Checkbox2.Checked = Old(0) : R.txt_Eft.Value = Old(1) : R.NotTaraz.BackColor = Old(2)
        R.CmdSave.PerformClick()
        R.Close()
    End Sub

    <Fact>
    Public Sub Access_Level_Raises_The_Vouchers_Level()
        Open73(True)
        Dim D As New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Level)
        D.Show()
        ' A range whose start lies past its end is refused with a message.
        D.txtSanad1.Text = "7202" : D.txtSanad2.Text = "7201"
        D.CmdSave.PerformClick()
        Assert.Equal("لطفا تا سند را وارد كنيد", E_Error.Last_Message)
        D.txtSanad1.Text = "7201" : D.txtSanad2.Text = "7202"
        D.CMB_Level.SelectedIndex = 1
        D.CmdSave.PerformClick()
        D.Close()
        Assert.Equal("عمليات با موفقيت انجام شد", E_Error.Last_Message)
        ' CMB_Level index 1 gives both vouchers the level one above the logged-in user's, so
        ' Level_U's minimum and maximum must both equal that value.
        Dim L As Integer = ESH_User.z_User.Level_User + 1
        Assert.Equal(L, CInt(Scalar("Select Min(Level_U) From HS_Sanad Where Code_S In (7201,7202)")))
        Assert.Equal(L, CInt(Scalar("Select Max(Level_U) From HS_Sanad Where Code_S In (7201,7202)")))
    End Sub

    <Fact>
    Public Sub Voucher_Search_Finds_The_Lines_Of_An_Account()
        Open73(True)
        Dim S As New Frm_Find_Sanad
        S.Show()
        S.ComboBox1.SelectedIndex = 2 : S.txtCode.Text = "7201" ' account code
        S.cmdFind.PerformClick()
        ' Account 7201 has one line in each voucher, Dr 500 in 7201 and Cr 200 in 7202; cells 7
        ' and 8 of each result row hold debit and credit.
        Assert.Equal(2, S.MSH.RowCount)
        Dim Bed As Double = 0, Bes As Double = 0
        For I As Integer = 0 To 1
            Bed += Val(S.MSH.Rows(I).Cells(7).Value) : Bes += Val(S.MSH.Rows(I).Cells(8).Value)
        Next
        Assert.Equal(500.0, Bed)
        Assert.Equal(200.0, Bes)
        S.ComboBox1.SelectedIndex = 0 : S.txtCode.Text = "7202" ' voucher number
        S.cmdFind.PerformClick()
        ' Voucher 7202 has two lines.
        Assert.Equal(2, S.MSH.RowCount)
        S.ComboBox1.SelectedIndex = 6 : S.txtCode.Text = "نيست 7301" ' description: none
        S.cmdFind.PerformClick()
        Assert.Equal(0, S.MSH.RowCount)
        S.Close()
    End Sub
    <Fact>
    Public Sub Merge_Joins_Two_Vouchers_Into_A_New_One()
        Open73(True)
        ' Voucher 7301 is written so that picking its number for the merge can be refused below.
        Voucher(7301, {New Object() {"7201", 50, 0}, New Object() {"7202", 0, 50}}).Close()
        Dim M As New Frm_HS_Edgham
        M.Show()
        For Each C As Long In {7201, 7202, 7201}
            M.Z_SH1.z_ID = C
            M.CmdSSave.PerformClick()
        Next
        Assert.Equal(2, M.DGW.Rows.Count) ' a voucher listed twice is not added again
        ' The totals of 7201 and 7202: 500 + 200 on each side.
        Assert.Equal(700.0, M.TxtBed.z_Price)
        Assert.Equal(700.0, M.TxtBes.z_Price)
        M.txtSharh.Text = "ادغام" : M.Z_Date1.Text = Dore_S_Date : M.ComboBox1.SelectedIndex = 2
        M.txtCode.Text = "7301" ' an existing voucher that is not in the list
        M.CmdSave.PerformClick()
        Assert.Equal("شماره سند انتخاب شده در ليست ادغام نمي باشد", E_Error.Last_Message)
        M.txtCode.Text = "7302"
        M.CmdSave.PerformClick()
        M.Close()
        Assert.Equal("ادغام اسناد با موفقيت انجام شد", E_Error.Last_Message)
        ' The merged vouchers are removed, and their four lines, two from each, now sit under
        ' 7302.
        Assert.Null(Scalar("Select Code_S From HS_Sanad Where Code_S In (7201,7202)"))
        Assert.Equal(4, CInt(Scalar("Select Count(*) From HS_SSanad Where Code_S = 7302")))
        Assert.Equal(700.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7302")))
    End Sub
    <Fact>
    Public Sub Closing_An_Account_Writes_A_Temporary_Voucher_Of_Its_Balance()
        Open73(True)
        Dim C As New Frm_HS_Close
        C.Show()
        ' Account 7203's debit balance of 200 is closed against 7202, so the voucher credits 7203
        ' with 200 and debits 7202 with 200.
        C.Z_Hesab1.z_ID = "7203" : C.Z_Hesab2.z_ID = "7202" : C.txtSharh.Text = "بستن 7203"
        C.txtCode.Text = "7201" ' taken
        C.CmdSave.PerformClick()
        Assert.Equal("اين شماره سند موجود مي باشد، لطفا شماره سند ديگر وارد كنيد", E_Error.Last_Message)
        C.txtCode.Text = "7301"
        C.CmdSave.PerformClick()
        C.Close()
        Assert.Equal("سند با موفقيت صادر شد", E_Error.Last_Message)
        Assert.Equal(2, CInt(Scalar("Select BGM From HS_Sanad Where Code_S = 7301"))) ' temporary
        Assert.Equal(200.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7301 And Code_H = '7203'")))
        Assert.Equal(200.0, Val(Scalar("Select Sum(Bed) From HS_SSanad Where Code_S = 7301 And Code_H = '7202'")))
        Assert.Equal(2, CInt(Scalar("Select Count(*) From HS_SSanad Where Code_S = 7301")))
        Must_Run("Delete From HS_Sanad Where Code_S = 7301")
    End Sub

    <Fact>
    Public Sub Profit_And_Loss_Voucher_Closes_Income_And_Expense()
        Open73(True)
        Dim S As New Frm_HS_Sod
        S.Show()
        S.txtCode.Text = "7301"
        S.CmdSave.PerformClick()
        ' Without an account in Z_Hesab2 the save is refused with that picker's caption in the
        ' message.
        Assert.Equal("لطفا " & Trim(S.Z_Hesab2.z_Caption) & " را وارد كنيد", E_Error.Last_Message)
        S.Z_Hesab2.z_ID = "7201"
        S.CmdSave.PerformClick()
        S.Close()
        Assert.Equal("سند سود و زيان با موفقيت صادر شد", E_Error.Last_Message)
        ' The 500 credit of 7202 is closed with a 500 debit and the 200 debit of 7203 with a 200
        ' credit; the 300 difference falls on 7201, whose one line carries the voucher's
        ' description, so the voucher balances.
        Assert.Equal(500.0, Val(Scalar("Select Sum(Bed) From HS_SSanad Where Code_S = 7301 And Code_H = '7202'")))
        Assert.Equal(200.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7301 And Code_H = '7203'")))
        Assert.Null(Scalar("Select Code_H From HS_SSanad Where Code_S = 7301 And Code_H = '7201' And Sharh <> 'سند سود و زيان'"))
        Assert.Equal(Val(Scalar("Select Sum(Bed) From HS_SSanad Where Code_S = 7301")), Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7301")))
        Must_Run("Delete From HS_Sanad Where Code_S = 7301")
    End Sub
    ' Period 7301 (dates of 1482) with the chart's levels and groups, as a person defines them there.
    Private Shared Sub Period_7301(ByVal Make As Boolean, Optional ByVal [In] As Action = Nothing)
        ' The action copies into the new period the levels and groups of EHS_Maly_1_1 that it
        ' lacks, then runs In; callers build the period with Make True and call again with False
        ' in a Finally block once done.
        New_Period(7301, "1482", Make, Sub()
                                           Must_Run("Insert Into H_Sotoh Select * From EHS_Maly_1_1.dbo.H_Sotoh Where Code_Sath Not In (Select Code_Sath From H_Sotoh)")
                                           Must_Run("Insert Into H_Groh Select * From EHS_Maly_1_1.dbo.H_Groh Where Code_Groh Not In (Select Code_Groh From H_Groh)")
                                           If [In] IsNot Nothing Then [In]()
                                       End Sub)
    End Sub

    <Fact>
    Public Sub Closing_Voucher_Carries_The_Balances_Into_The_Next_Period()
        Open73(True)
        Period_7301(True)
        Try
            Dim D As New Frm_HS_Dore
            D.Show()
            D.CMB_Dore.SelectedIndex = D.CMB_Dore.FindString("دوره 7301")
            ' Column 1 holds the account code and column 5 its balance, 500 − 200 = 300 for 7201;
            ' an empty column 9 is what keeps saving hidden.
            Dim R As DataGridViewRow = D.DGW.Rows.Cast(Of DataGridViewRow).First(Function(X) Trim(X.Cells(1).Value & "") = "7201")
            Assert.Equal(300.0, Val(R.Cells(5).Value)) ' 500 - 200, a balance-sheet account
            Assert.False(D.DGW.Rows.Cast(Of DataGridViewRow).Any(Function(X) Trim(X.Cells(1).Value & "") = "7202")) ' income
            ' The new period lacks the account: saving waits until the differing accounts are copied there.
            Assert.Equal("", Trim(R.Cells(9).Value & ""))
            Assert.False(D.CmdSave.Visible)
            E_Error.Answer = MsgBoxResult.Yes
            ' Yes lets the form copy the differing accounts into the new period, after which
            ' saving is offered.
            D.cmd_Hesab.PerformClick()
            E_Error.Answer = MsgBoxResult.Ok
            Assert.True(D.CmdSave.Visible, E_Error.Last_Message)
            ' Both numbers are 7301: the closing voucher here and the opening voucher in the new
            ' period, as the two checks below read them.
            D.txtCode1.Text = "7301" : D.txtCode2.Text = "7301"
            D.CmdSave.PerformClick()
            D.Close()
            Assert.True("سند اختتاميه با موفقيت صادر شد" = E_Error.Last_Message, E_Error.Last_Message)
            Assert.Equal(300.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7301 And Code_H = '7201'")))
            Assert.Equal(300.0, Val(Scalar("Select Sum(Bed) From EHS_Maly_1_7301.dbo.HS_SSanad Where Code_S = 7301 And Code_H = '7201'")))
        Finally
            Must_Run("Delete From HS_Sanad Where Code_S = 7301")
            ' The period is removed even when an assert fails, so that a later run can build it
            ' again.
            Period_7301(False)
        End Try
    End Sub
    <Fact>
    Public Sub Balance_Tree_Shows_Each_Accounts_Balance()
        Open73(True)
        Dim T As New Frm_HS_G_Tree(Mdls_Sanad.Zen_Noe_Tree.xHesab)
        T.Show()
        ' Finds a node anywhere in the tree by its Tag, the account code, and returns its Text,
        ' which ends with the balance and its side.
        Dim Text As Func(Of String, String) = Function(Tag) Tree_Nodes(T.TRV.Nodes).First(Function(N) N.Tag & "" = Tag).Text
        Assert.EndsWith("300 بد", Text("7201")) ' 500 - 200
        Assert.EndsWith("500 بس", Text("7202"))
        Assert.EndsWith("200 بد", Text("7203"))
        T.Close()
    End Sub
    ''' <summary>
    ''' Flattens the tree depth first, each node ahead of its own children.
    ''' </summary>
    Private Shared Function Tree_Nodes(ByVal Nodes As TreeNodeCollection) As List(Of TreeNode)
        Dim L As New List(Of TreeNode)
        For Each N As TreeNode In Nodes
            L.Add(N) : L.AddRange(Tree_Nodes(N.Nodes))
        Next
        Return L
    End Function
#End Region
#Region "Petty cash, matching, sort and automatic vouchers (codes 72xx)"
    ' Petty-cash sheet 7201 with a line on account 7201 and two identical ones on 7203; a save that
    ' fails after its lines were taken out leaves the sheet as it was.
    <Fact>
    Public Sub Petty_Cash_Sheet_Saves_Its_Lines()
        Open(False)
        ' Cleared first, as Open does not touch the petty-cash tables.
        Must_Run("Delete From HS_Tankhah Where Code_TN = 7201")
        Dim T As New Frm_HS_Tankhah
        T.Show()
        T.txtCode.Text = "7201" : T.txtName.Text = "تنخواه 7201"
        Dim G As Janus.Windows.GridEX.GridEX = T.MSH.Grid
        ' Each line fills the first four cells: account, date, description, amount; the two 7203
        ' lines are identical and both must be kept, giving 400 on 7203 and 700 in all.
        For Each L As Object() In {New Object() {"7201", "خريد", 300}, New Object() {"7203", "كرايه", 200}, New Object() {"7203", "كرايه", 200}}
            Dim R As Integer = G.Rows.Count - 1
            For C As Integer = 0 To 3
                G.CurrentCell = G.Rows(R).Cells(C)
                Assert.True(G.BeginEdit(True))
                G.EditTextBox.Text = {L(0), Dore_S_Date, L(1), L(2)}(C)
                G.EndEdit()
            Next
            Assert.True(G.UpdateData(), E_Error.Last_Message)
        Next
        T.CmdSave.PerformClick()
        ' A successful save sets DialogResult to Yes; otherwise the program's last message becomes
        ' the failure text.
        Assert.True(T.DialogResult = DialogResult.Yes, E_Error.Last_Message)
        T.Close()
        Assert.Equal(700.0, Val(Scalar("Select Sum(Price_TND) From HS_Tankhah_Dtl Where Code_TN = 7201")))
        Assert.Equal(400.0, Val(Scalar("Select Sum(Price_TND) From HS_Tankhah_Dtl Where Code_TN = 7201 And Code_H = '7203'")))
        T = New Frm_HS_Tankhah With {.TableCode = 7201}
        T.Show()
        ' Three lines plus the grid's new row.
        Assert.Equal(4, T.MSH.Grid.Rows.Count)
        T.txtName.Text = "تنخواه خالي"
        ' Every row but the last, the new row, is removed.
        While T.MSH.Grid.Rows.Count > 1
            T.MSH.Grid.Rows.RemoveAt(0)
        End While
        T.CmdSave.PerformClick()
        Assert.False(T.DialogResult = DialogResult.Yes)
        ' CmdExit leaves without a further save; the checks below read the sheet as it was first
        ' saved.
        T.CmdExit.PerformClick()
        Assert.Equal(700.0, Val(Scalar("Select Sum(Price_TND) From HS_Tankhah_Dtl Where Code_TN = 7201")))
        Assert.Equal("تنخواه 7201", Scalar("Select Sharh_TN From HS_Tankhah Where Code_TN = 7201") & "")
        Must_Run("Delete From HS_Tankhah Where Code_TN = 7201")
    End Sub
    ' Matching in the ledger of 7203 (vouchers 7202 and 7203: Dr 200, Cr 200). The ledger's window
    ' opens modal: while it is open a timer opens the matching form on its view as the window's
    ' button does (Mdl_HS_G_Tatbigh), without a modal wait, then closes both.
    <Fact>
    Public Sub Matching_Pairs_Equal_Debit_And_Credit_Lines()
        Open()
        ' Adds voucher 7203, 7201 Dr 200 / 7203 Cr 200, so account 7203 has one 200 debit (voucher
        ' 7202) and one 200 credit (voucher 7203).
        Voucher(7203, {New Object() {"7201", 200, 0}, New Object() {"7203", 0, 200}}).Close()
        Dim Msg As New List(Of String), Found As Integer = -1
        Dim Fm As New Frm_HS_G_Daftar
        Fm.Show()
        Fm.Z_Hesab1.z_ID = "7203"
        Fm.CHB_Sanad.Checked = True : Fm.txtSanad1.Text = "7202" : Fm.txtSanad2.Text = "7203"
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                ' Waits for the ledger's window; as in Report, the timer ticks
                                ' inside its modal loop.
                                Dim P As Frm_HS_Prv = Application.OpenForms.OfType(Of Frm_HS_Prv).FirstOrDefault
                                If P Is Nothing Then Exit Sub
                                Tm.Stop()
                                Dim M As New Frm_HS_Match With {.Name_View_Daftar = P.Name_View_Daftar}
                                Try
                                    M.Show(P)
                                    M.ComboBox2.SelectedIndex = 2 ' not matched
                                    ' One checked line is one-sided, so this first match is
                                    ' refused.
                                    M.MSH.Rows(0).Cells(0).Value = True
                                    M.cmdTatbigh.PerformClick()
                                    Msg.Add(E_Error.Last_Message)
                                    M.MSH.Rows(0).Cells(0).Value = False
                                    M.CMD_TFind.PerformClick() ' checks the pair it finds
                                    ' Counts the rows the search checked.
                                    Found = M.MSH.Rows.Count(Function(R) R.Cells(0).Value = True)
                                    E_Error.Answer = MsgBoxResult.Yes
                                    M.cmdTatbigh.PerformClick()
                                    Msg.Add(E_Error.Last_Message)
                                Finally
                                    E_Error.Answer = MsgBoxResult.Ok
                                    M.Close()
                                    ' Closing the window in Finally ends the modal wait of
                                    ' CmdReport even when a step throws.
                                    P.Close()
                                End Try
                            End Sub
        Tm.Start()
        Fm.CmdReport.PerformClick()
        Tm.Stop()
        Fm.Close()
        Assert.Equal({"اقلام انتخابي شما تراز نمي باشد", "تطبيق با موفقيت انجام شد"}, Msg.ToArray)
        Assert.Equal(2, Found)
        Dim Id As Long = Val(Scalar("Select Max(ID_Mach) From HS_SSanad Where Code_H = '7203'") & "")
        Assert.True(Id > 0)
        ' After the match both lines of 7203 share one ID_Mach above 0, so the maximum and minimum
        ' agree.
        Assert.Equal(Id, Val(Scalar("Select Min(ID_Mach) From HS_SSanad Where Code_H = '7203'") & ""))
    End Sub
    ' Sorting renumbers all the vouchers of a period, so it runs in period 7301: voucher 1 (with a
    ' line) is dated after voucher 2 and they change numbers.
    <Fact>
    Public Sub Sort_Renumbers_The_Vouchers_In_Date_Order()
        Open(False)
        Try
            ' The action runs in the new period: account 7201 is copied over, voucher 1 carries
            ' the later date and the only line, and voucher 2 the earlier date.
            Period_7301(True, Sub()
                                  Must_Run("Insert Into H_Hesab Select * From EHS_Maly_1_1.dbo.H_Hesab Where Code_H = '7201'")
                                  Must_Run("Insert Into HS_Sanad(Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS) Values(1,'1482/02/01','دوم',1,1,10,90,1,1)")
                                  Must_Run("Insert Into HS_Sanad(Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS) Values(2,'1482/01/15','اول',1,1,10,90,1,1)")
                                  Must_Run("Insert Into HS_SSanad(Code_S,Code_H,Sharh,Bed,Bes,Source,BGN) Values(1,'7201','دوم',100,0,90,1)")
                                  E_Error.Answer = MsgBoxResult.Yes
                                  ' Yes confirms the renumbering; afterwards the earlier-dated
                                  ' voucher is number 1, and the line follows its voucher to
                                  ' number 2.
                                  Assert.True(MDL_HS_Sort(Load_Form), E_Error.Last_Message)
                                  E_Error.Answer = MsgBoxResult.Ok
                                  Assert.Equal("اول", Scalar("Select Sharh_S From HS_Sanad Where Code_S = 1"))
                                  Assert.Equal("دوم", Scalar("Select Sharh_S From HS_Sanad Where Code_S = 2"))
                                  Assert.Equal(2, CInt(Scalar("Select Code_S From HS_SSanad Where Sharh = 'دوم'")))
                              End Sub)
        Finally
            E_Error.Answer = MsgBoxResult.Ok
            Period_7301(False)
        End Try
    End Sub
    ' An automatic voucher (as treasury, services and stock make them) of two lines keyed ID_SH 7201.
    ' Frm_HS_Auto shows itself modal from its constructor and cancels every close until a save
    ' succeeds: a timer answers it as a person does (a new voucher 7204, then the same voucher again)
    ' and, should it still refuse, lets it close so that the run never waits.
    <Fact>
    Public Sub Automatic_Voucher_Is_Saved_And_Saved_Again_Over_Its_Lines()
        Open()
        Must_Run("Delete From HS_Sanad Where Code_S = 7204")
        Dim Tmp As String = Mdl_TMP_Name("HS_Auto_Test", True)
        ' A temporary table holds the lines to post: 7203 Dr 150 and 7201 Cr 150, both keyed ID_SH
        ' 7201.
        Must_Run("Create Table " & Tmp & " (Code_H varchar(20) Not Null,Code_SF int,Sharh varchar(200),Bed bigint,Bes bigint,Code_Pr int,Code_Hz int,ID_SH int,Code_FA int,Code_KS int,Code_KH int,ID_A_RI int,BGN tinyint,IsBed tinyint)")
        Must_Run("Insert Into " & Tmp & " (Code_H,Sharh,Bed,Bes,ID_SH,BGN) Values('7203','خودكار',150,0,7201,1)")
        Must_Run("Insert Into " & Tmp & " (Code_H,Sharh,Bed,Bes,ID_SH,BGN) Values('7201','خودكار',0,150,7201,1)")
        Dim Refused As New List(Of String), Shown As New List(Of String)
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim A As Frm_HS_Auto = Application.OpenForms.OfType(Of Frm_HS_Auto).FirstOrDefault
                                If A Is Nothing Then Exit Sub
                                Tm.Stop()
                                Shown.Add(A.txtCode.Text)
                                ' Only the first showing switches on RadioButton2 and takes number
                                ' 7204; the second keeps the number it opened with.
                                If Shown.Count = 1 Then A.RadioButton2.Checked = True : A.txtCode.Text = "7204"
                                A.CmdSave.PerformClick()
                                If A.DialogResult <> DialogResult.Yes Then
                                    Refused.Add(E_Error.Last_Message)
                                    ' A refused save keeps cancelling the close; setting the
                                    ' private isClose field by reflection lets Close go through,
                                    ' so the modal call returns and the refusal is reported below.
                                    GetType(Frm_HS_Auto).GetField("isClose", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(A, True)
                                    A.Close()
                                End If
                                ' Restarted for the second call, which shows the form again.
                                Tm.Start()
                            End Sub
        Tm.Start()
        Try
            For I As Integer = 1 To 2
                ' Both calls post the same lines under the same key.
                Assert.True(MDL_HS_Auto_Sanad(Load_Form, Zen_Noe_Sanad.zHoghogh, Tmp, "ID_SH", 7201, Dore_S_Date, "سند خودكار"))
            Next
        Finally
            Tm.Stop()
        End Try
        Assert.True(Refused.Count = 0, String.Join(" | ", Refused))
        Assert.Equal("7204", Shown(1)) ' the second time it opens on the voucher of ID_SH 7201
        ' Two lines, not four: the second save replaces the lines of ID_SH 7201 instead of adding
        ' to them.
        Assert.Equal(2, CInt(Scalar("Select Count(*) From HS_SSanad Where Code_S = 7204 And ID_SH = 7201 And Source = 50")))
        Assert.Equal(150.0, Val(Scalar("Select Sum(Bes) From HS_SSanad Where Code_S = 7204")))
        Must_Run("Delete From HS_Sanad Where Code_S = 7204")
    End Sub
#End Region
End Class
