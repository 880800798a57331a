' The tests drive the system menu's forms and modules the way a person would. They fill a form's
' controls, call its save, delete, run or report handler directly, and then read the result back
' with SQL through Count or Find_Data. Company, period and program settings live in ESH_SData.
' Branches, users, notes and the work log live in E_Data, the open period's databank, which
' Mdl_Dore_Open and Mdl_UserCheck switch and which the tests set back to period 1 and user 1.
' Message boxes are scripted through E_Error.Answer and read through E_Error.Last_Message, which
' all tests share. Modal windows are reached by a WinForms timer that ticks inside their message
' loop.
Imports Sarresid

' The jobs of the system menu through the forms and modules the menu opens, on codes 81xx.
Public Class SystemJobsTests

    ''' <summary>
    ''' Returns a single numeric result as an Integer; appending "" turns a Nothing or DBNull result
    ''' into "", and Val of "" gives 0, so a query that finds nothing counts as zero instead of
    ''' throwing.
    ''' </summary>
    Private Shared Function Count(ByVal DB As ESH.Data.Databank, ByVal Sql As String) As Integer
        Return CInt(Val(DB.Find_Data(Nothing, Sql) & ""))
    End Function

    ' A list (Frm_MSH) on the kind's table, the row with Code current, then Delete answered Yes.
    Private Shared Sub Delete_From_List(ByVal Noe As Z_SH.Ze_Noe_Main, ByVal Key As String, ByVal Code As Long)
        ' Logs in as user 1 with password "123" on company 1 and period 1 (the same order the
        ' command line uses), so the list opens and deletes with the administrator's rights.
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Dim L As New Frm_MSH(Noe, False, Nothing, Nothing)
        L.Show()
        ' Moves the grid's current cell onto the row whose Key column equals Code; if no row
        ' matches, the current cell stays where the grid put it and the check below fails before
        ' anything is deleted.
        For Each R As DataGridViewRow In L.DGW.Rows
            If Val(R.Cells(Key).Value & "") = Code Then L.DGW.CurrentCell = R.Cells(Key)
        Next
        Assert.Equal(Code, L.Current_Code())
        ' The scripted answer stands in for the user's Yes to the delete question; it is set back
        ' to Ok at once so later message boxes in other tests are not answered Yes.
        E_Error.Answer = MsgBoxResult.Yes
        L.cmdDelete_Click(Nothing, Nothing)
        E_Error.Answer = MsgBoxResult.Ok
        L.Close()
    End Sub

#Region "Companies, periods, branches"
    <Fact>
    Public Sub Company_Saved_Edited_Listed_And_Deleted()
        Behind_Lock.Open()
        ' Clears rows left by an earlier failed run, so the two saves below meet no duplicate
        ' code.
        ESH_SData.Sql_Command(Nothing, "Delete From E_Company Where Code_Comp In (8101,8102)")
        For Each C As Integer In {8101, 8102}
            Dim F As New Frm_ST_Company
            F.Show()
            F.txtcode.Text = C : F.txtname.Text = "شركت " & C : F.txTel.Text = "021"
            If C = 8101 Then F.Z_Pic1.Image = New Bitmap(8, 8) ' the logo goes in by MDL_SaveImage
            F.CmdSave_Click(Nothing, Nothing)
            ' DialogResult Yes is how the form marks a save it accepted.
            Assert.Equal(DialogResult.Yes, F.DialogResult)
            F.Close()
        Next
        Assert.Equal(2, Count(ESH_SData, "Select Count(*) From E_Company Where Code_Comp In (8101,8102)"))
        Assert.Equal(1, Count(ESH_SData, "Select Count(*) From E_Company Where Code_Comp In (8101,8102) And Pic_Comp Is Not Null"))
        ' Edit: the loaded record is updated under its own code.
        Dim E As New Frm_ST_Company With {.TableCode = 8102}
        ' TableCode is set before Show, so the form loads company 8102 instead of starting empty.
        E.Show()
        Assert.Equal("شركت 8102", E.txtname.Text)
        ' In edit mode the code box is disabled, so the record can only be saved under the code it
        ' was loaded with.
        Assert.False(E.txtcode.Enabled)
        E.txtname.Text = "شركت دوم"
        E.CmdSave_Click(Nothing, Nothing)
        E.Close()
        Assert.Equal("شركت دوم", ESH_SData.Find_Data(Nothing, "Select Name_Comp From E_Company Where Code_Comp = 8102"))
        ' An empty name is refused with the program's message; nothing is written.
        Dim N As New Frm_ST_Company
        N.Show()
        N.txtcode.Text = 8103 : N.txtname.Text = ""
        E_Error.Last_Message = ""
        N.CmdSave_Click(Nothing, Nothing)
        Assert.NotEqual("", E_Error.Last_Message)
        Assert.Equal(0, Count(ESH_SData, "Select Count(*) From E_Company Where Code_Comp = 8103"))
        ' A duplicate code is refused by the database and the program says so.
        N.txtcode.Text = 8101 : N.txtname.Text = "تكراري"
        E_Error.Last_Message = ""
        N.CmdSave_Click(Nothing, Nothing)
        Assert.NotEqual(DialogResult.Yes, N.DialogResult)
        Assert.NotEqual("", E_Error.Last_Message)
        N.Close()
        Delete_From_List(Z_SH.Ze_Noe_Main.zn_ST_Company, "Code_Comp", 8101)
        Assert.Equal(0, Count(ESH_SData, "Select Count(*) From E_Company Where Code_Comp = 8101"))
        ' Removes 8102, the company the list did not delete, together with anything else left
        ' under these codes.
        ESH_SData.Sql_Command(Nothing, "Delete From E_Company Where Code_Comp In (8101,8102)")
    End Sub

    <Fact>
    Public Sub Branch_Saved_Edited_Listed_And_Deleted()
        Behind_Lock.Open()
        ' Branches live in the period's databank E_Data, not in ESH_SData with the companies.
        E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe In (8101,8102)")
        For Each C As Integer In {8101, 8102}
            Dim F As New Frm_S_Shobe
            F.Show()
            F.txtCode.Text = C : F.txtName.Text = "شعبه " & C
            F.CmdSave_Click(Nothing, Nothing)
            Assert.Equal(DialogResult.Yes, F.DialogResult)
            F.Close()
        Next
        Assert.Equal(2, Count(E_Data, "Select Count(*) From S_Shobe Where Code_Shobe In (8101,8102)"))
        Dim E As New Frm_S_Shobe With {.TableCode = 8102}
        E.Show()
        Assert.Equal("شعبه 8102", E.txtName.Text)
        E.txtName.Text = "شعبه دوم"
        E.CmdSave_Click(Nothing, Nothing)
        E.Close()
        Assert.Equal("شعبه دوم", E_Data.Find_Data(Nothing, "Select Name_Shobe From S_Shobe Where Code_Shobe = 8102"))
        Dim N As New Frm_S_Shobe
        N.Show()
        N.txtCode.Text = 8103 : N.txtName.Text = ""
        E_Error.Last_Message = ""
        N.CmdSave_Click(Nothing, Nothing)
        ' The refusal names the missing field by the text of its label, so the test compares with
        ' Label2 and not with a fixed message.
        Assert.Contains(N.Label2.Text.Trim, E_Error.Last_Message)
        N.Close()
        Delete_From_List(Z_SH.Ze_Noe_Main.zn_S_Shobe, "Code_Shobe", 8101)
        ' Of the two branches, only 8101 was deleted through the list, so 8102 remains and the
        ' count is 1.
        Assert.Equal(1, Count(E_Data, "Select Count(*) From S_Shobe Where Code_Shobe In (8101,8102)"))
        E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe In (8101,8102)")
    End Sub

    <Fact>
    Public Sub New_Period_Is_Stored_And_Gets_Its_Own_Database_On_First_Open()
        Behind_Lock.Open()
        ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore In (8101,8102)")
        ESH_SData.Sql_Command(Nothing, "Drop Schema If Exists EHS_Maly_1_8101 Cascade")
        Dim F As New Frm_ST_Dore
        F.Show()
        F.TextBox1.Text = 8101 : F.TextBox2.Text = "دوره 8101"
        F.Z_SH_Company.z_ID = 1
        F.Z_Date1.Text = "1481/01/01" : F.Z_Date2.Text = "1481/12/29"
        F.CmdSave_Click(Nothing, Nothing)
        Assert.Equal(DialogResult.Yes, F.DialogResult)
        F.Close()
        Assert.Equal("دوره 8101", ESH_SData.Find_Data(Nothing, "Select Name_Dore From E_Dore Where Code_Dore = 8101"))
        ' A second period whose start lies inside the first is refused with the program's message.
        Dim G As New Frm_ST_Dore
        G.Show()
        G.TextBox1.Text = 8102 : G.TextBox2.Text = "دوره 8102"
        G.Z_SH_Company.z_ID = 1
        ' The start 1481/01/01 lies inside 8101's range 1481/01/01 to 1481/12/29, so the overlap
        ' check refuses it, even though the end falls earlier.
        G.Z_Date1.Text = "1481/01/01" : G.Z_Date2.Text = "1481/06/29"
        G.CmdSave_Click(Nothing, Nothing)
        Assert.Equal("تاريخ دوره انتخابي شما با دوره هاي ديگر تداخل دارد", E_Error.Last_Message)
        G.Close()
        ' Edit the name; then the first open builds the period's database from the template.
        Dim E As New Frm_ST_Dore With {.TableCode = 8101}
        E.Show()
        E.TextBox2.Text = "دوره ويرايش"
        E.CmdSave_Click(Nothing, Nothing)
        E.Close()
        Assert.Equal("دوره ويرايش", ESH_SData.Find_Data(Nothing, "Select Name_Dore From E_Dore Where Code_Dore = 8101"))
        ' Mdl_Dore_Open points E_Data at the opened period's databank. Keep holds the current one
        ' so the Finally block can put it back and reopen period 1 for the tests that follow.
        Dim Keep As ESH.Data.Databank = E_Data
        Try
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 8101, True))
            ' The count is read through E_Data, which now points at the new period, so finding
            ' user 1 there shows the new database was built and opened.
            Assert.Equal(1, Count(E_Data, "Select Count(*) From User_Setting Where Code_User = 1"))
        Finally
            E_Data = Keep
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
        End Try
        ' Deletes the period through its list, the same way a user removes it.
        Delete_From_List(Z_SH.Ze_Noe_Main.zn_ST_Dore, "Code_Dore", 8101)
        Assert.Equal(0, Count(ESH_SData, "Select Count(*) From E_Dore Where Code_Dore = 8101"))
        ' Code 1405 proposes the year 1405; a data file left at the period's folder without its log
        ' file, deleted when asked, stops the save with nothing stored.
        Dim L As New Frm_ST_Dore
        L.Show()
        L.TextBox1.Text = 1405
        ' OnKeyPress is protected, so it is called by reflection with ChrW(13), the Enter key.
        ' This runs the form's own KeyPress handling, which turns code 1405 into the dates
        ' 1405/01/01 and 1405/12/29.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(L.TextBox1, {New KeyPressEventArgs(ChrW(13))})
        Assert.Equal({"1405/01/01", "1405/12/29"}, {L.Z_Date1.Text, L.Z_Date2.Text})
        L.TextBox1.Text = 8101 : L.Z_SH_Company.z_ID = 1
        L.Z_Date1.Text = "1481/01/01" : L.Z_Date2.Text = "1481/12/29"
        ' The period's files sit under db_Patch\Maly\<company>\<period>, here company 1 and period
        ' 8101.
        Dim Folder As String = ESH_SData.db_Patch & "\Maly\1\8101"
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(Folder & "\RENBEBEX_Maly_Data.MDF", "")
        ' Yes answers the question about the stray data file. The Finally block resets the answer
        ' even if the save throws.
        E_Error.Answer = MsgBoxResult.Yes
        Try
            L.CmdSave_Click(Nothing, Nothing)
        Finally
            E_Error.Answer = MsgBoxResult.Ok
        End Try
        Assert.NotEqual(DialogResult.Yes, L.DialogResult)
        L.Close()
        Assert.Equal(0, Count(ESH_SData, "Select Count(*) From E_Dore Where Code_Dore = 8101"))
    End Sub
#End Region

#Region "Users, rights, password, login"
    ''' <summary>
    ''' Fills a new user form and saves it without checking the result; callers check through counts
    ''' or Last_Message. Only a check box on TP_Hesab named "C" &amp; Right is ticked, so with the
    ''' default Right of 0 only a box named "C0" would be.
    ''' </summary>
    Private Shared Sub Save_User(ByVal Code As Integer, ByVal Pass As String, ByVal Pass2 As String, Optional ByVal Right As Integer = 0)
        Dim F As New Frm_ST_User
        F.Show()
        F.TextBox1.Text = Code : F.TextBox2.Text = "كاربر " & Code
        F.txtPass.Text = Pass : F.txtPass2.Text = Pass2
        For Each C As CheckBox In F.TP_Hesab.Controls.OfType(Of CheckBox)()
            If C.Name = "C" & Right Then C.Checked = True
        Next
        F.CmdSave_Click(Nothing, Nothing)
        F.Close()
    End Sub

    <Fact>
    Public Sub User_With_Rights_Saved_Logs_In_Edited_And_Deleted()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User In (8101,8102)")
        Dim Right As Integer = ESH_User.Short_z_Obj(1).zID_Sc
        Save_User(8101, "p81", "p81", Right)
        Save_User(8102, "p82", "p82")
        Assert.Equal(2, Count(E_Data, "Select Count(*) From User_Setting Where Code_User In (8101,8102)"))
        ' A password unlike its repeat is refused with the program's message.
        Save_User(8103, "x", "y")
        Assert.Equal("كلمه عبور با تكرار آن يكسان نمي باشد", E_Error.Last_Message)
        Assert.Equal(0, Count(E_Data, "Select Count(*) From User_Setting Where Code_User = 8103"))
        ' The new user logs in with the password kept encrypted and gets the right that was ticked.
        Assert.False(Mdl_UserCheck(Load_Form, 1, 1, 8101, "p82", False))
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 8101, "p81", False))
        ' SC_ZObU is checked as text that contains the right's number.
        Assert.Contains(CStr(Right), ESH_User.SC_ZObU)
        Assert.True(ESH_User.Mdl_User_FormS(ESH_User.Short_z_Obj(1).zName))
        ' Logs back in as the administrator before the edit, so the user form and the list run
        ' with full rights.
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Dim E As New Frm_ST_User With {.TableCode = 8102}
        E.Show()
        ' The edit form shows the stored password as plain text, here "p82".
        Assert.Equal("p82", E.txtPass.Text)
        E.TextBox2.Text = "كاربر دوم"
        E.CmdSave_Click(Nothing, Nothing)
        E.Close()
        Assert.Equal("كاربر دوم", E_Data.Find_Data(Nothing, "Select Name_User From User_Setting Where Code_User = 8102"))
        Delete_From_List(Z_SH.Ze_Noe_Main.zn_ST_User, "Code_User", 8102)
        Assert.Equal(0, Count(E_Data, "Select Count(*) From User_Setting Where Code_User = 8102"))
    End Sub

    <Fact>
    Public Sub Change_Password_Applies_To_The_Next_Login()
        Behind_Lock.Open()
        E_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User = 8104")
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Save_User(8104, "old", "old")
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 8104, "old", False))
        Dim F As New Frm_ST_Pass
        F.Show()
        Assert.Equal("8104", F.txtCode.Text)
        ' The repeat "nwe" differs from "new", so the first save must be refused and must store
        ' nothing.
        F.txtPass.Text = "new" : F.txtPass2.Text = "nwe"
        F.CmdSave_Click(Nothing, Nothing)
        Assert.Equal("كلمه عبور با تكرار آن يكسان نمي باشد", E_Error.Last_Message)
        F.txtPass2.Text = "new"
        F.CmdSave_Click(Nothing, Nothing)
        Assert.Equal(DialogResult.Yes, F.DialogResult)
        F.Close()
        ' After the change, the old password is refused and the new one is accepted.
        Assert.False(Mdl_UserCheck(Load_Form, 1, 1, 8104, "old", False))
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 8104, "new", False))
        ' Returns to the administrator, which the other tests expect, before the user is deleted.
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User = 8104")
    End Sub

    ' The login box counts failures (the third ends the program, not run here) and opens the main
    ' window on the right password.
    <Fact>
    Public Sub Login_Counts_Failures_And_Opens_The_Main_Window()
        Behind_Lock.Open()
        Dim F As New Frm_Splash(True)
        ' cmdOK_Click is not public, so it is found through reflection and invoked with empty
        ' sender and arguments, like a click.
        Dim OK As Reflection.MethodInfo = GetType(Frm_Splash).GetMethod("cmdOK_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        F.TextBoxUsername.Text = "1" : F.TextBoxPassword.Text = "999"
        ' Exactly two wrong tries: each one sets the message and raises ErrTry by one.
        For I As Integer = 1 To 2
            E_Error.Last_Message = ""
            OK.Invoke(F, {Nothing, Nothing})
            Assert.Equal("اطلاعات كاربري شما اشتباه است", E_Error.Last_Message)
        Next
        Assert.Equal(2, F.ErrTry)
        F.TextBoxPassword.Text = "123"
        OK.Invoke(F, {Nothing, Nothing})
        ' A right password leaves ErrTry at 2 and does not reset it.
        Assert.Equal(2, F.ErrTry)
        Assert.True(Sarresid.My.MyProject.Forms.MdiMainForm.Visible)
        ' The login sets the current user to code 1.
        Assert.Equal(1L, CLng(ESH_User.z_User.Code_User))
    End Sub

    ' The report of users' work lists the log the program keeps of their saves. Its preview window
    ' opens modal: a timer reads the rows it was given and closes it (and the error box that a
    ' print preview without a printer would put over it).
    <Fact>
    Public Sub User_Report_Lists_The_Logged_Work()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From User_Opr Where Code_SU = '8105'")
        ' Without this handler ESH_Public.User_Log writes nothing to User_Opr.
        AddHandler ESH_Public.User_Log_Event, AddressOf MdlUser.Sarresid_User_Log ' as the program's start does
        ESH_Public.User_Log(4, "8105", "گزارش 8105")
        ' Removing the handler again keeps a second run of the test from adding it twice and
        ' logging each entry twice.
        RemoveHandler ESH_Public.User_Log_Event, AddressOf MdlUser.Sarresid_User_Log
        Dim Rows As DataTable = Nothing
        ' A WinForms timer ticks on the UI thread, so it keeps firing while the modal preview runs
        ' its own message loop inside CmdReport_Click.
        Dim T As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               ' The open forms are copied to a list first, because closing a form
                               ' changes Application.OpenForms during the loop.
                               For Each P As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If TypeOf P Is Frm_Prv Then Rows = CType(P, Frm_Prv).Report
                                   If TypeOf P Is Frm_Prv Or P.Text = "Error" Then P.Close()
                               Next
                           End Sub
        T.Start()
        Dim F As New Frm_ST_G_User
        F.Show()
        ' Both ends of the code range are 8105, so the report covers only the entry logged above.
        F.CHB_Delete.Checked = True : F.TxTCode1.Text = "8105" : F.TxTCode2.Text = "8105"
        ' The call returns only after the timer has closed the modal preview, by which time Rows
        ' holds the preview's table.
        F.CmdReport_Click(F.CmdReport, Nothing)
        T.Stop()
        F.Close()
        Assert.NotNull(Rows)
        Assert.Equal("گزارش 8105", Rows.Rows(0)("Matn_SU"))
    End Sub

    ''' <summary>
    ''' Collects every control nested under C, depth first, with each control listed before its
    ''' children.
    ''' </summary>
    Private Shared Function All_Controls(ByVal C As Control) As List(Of Control)
        Dim L As New List(Of Control)
        For Each X As Control In C.Controls
            L.Add(X) : L.AddRange(All_Controls(X))
        Next
        Return L
    End Function
#End Region

#Region "Settings, backup and restore"
    <Fact>
    Public Sub Program_Settings_Are_Stored_And_Graphics_Follow()
        Behind_Lock.Open()
        ' The stored Is_Graphic and IS_Wait values are read first, so the Finally block can write
        ' them back.
        Dim Was As Boolean = CBool(ESH_SData.Find_Data(Nothing, "Select Is_Graphic From Setting"))
        Dim Wait As Boolean = CBool(ESH_SData.Find_Data(Nothing, "Select IS_Wait From Setting"))
        Try
            ' The loop saves the opposite of Was and then Was. On each pass the form must show Not
            ' G: the first pass finds Was, and the second finds the Not Was saved by the first.
            For Each G As Boolean In {Not Was, Was}
                Dim F As New Frm_ST_Setting
                F.Show()
                Assert.Equal(Not G, F.Che_Graphic.Checked)
                ' IS_Wait is saved as Not Wait on both passes; the Finally block restores it.
                F.Che_Graphic.Checked = G : F.CHB_Wait.Checked = Not Wait
                F.CmdSave_Click(Nothing, Nothing)
                Assert.Equal(DialogResult.Yes, F.DialogResult)
                F.Close()
                Assert.Equal(G, CBool(ESH_SData.Find_Data(Nothing, "Select Is_Graphic From Setting")))
                ' Graphic_Enabled follows the saved value at once, without a restart.
                Assert.Equal(G, Graphic_Enabled)
            Next
        Finally
            ESH_SData.Sql_Command(Nothing, "Update Setting Set Is_Graphic = " & If(Was, 1, 0) & ", IS_Wait = " & If(Wait, 1, 0))
        End Try
    End Sub

    ' The backup settings: an empty folder is refused; a saved folder is the one the backup uses.
    ' Then a period is written to a file and read back over later changes, as the menu's restore and
    ' the command line's &R restore do.
    <Fact>
    Public Sub Backup_Settings_Backup_And_Restore_Of_A_Period()
        Behind_Lock.Open()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath, "sys_back") & IO.Path.DirectorySeparatorChar
        Dim Old As DataTable = New DataTable
        ' Old keeps the three backup settings so the Finally block can write them back with
        ' parameters.
        ESH_SData.Open_Data(Nothing, Old, "Select Back_Dir,Back_Client,Back_Sub From Setting")
        ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore = 8106")
        ESH_SData.Sql_Command(Nothing, "Insert Into E_Dore (Code_Dore,Name_Dore,Code_Comp,Date_S,Date_E) Values (8106,'دوره 8106',1,'1486/01/01','1486/12/29')")
        Try
            Dim S As New Frm_ST_Back_UP_Setting
            S.Show()
            S.txtDir.Text = ""
            S.CmdSave_Click(Nothing, Nothing)
            ' The refusal names the empty field by the text of Label1.
            Assert.Contains(S.Label1.Text.Trim, E_Error.Last_Message)
            S.txtDir.Text = Dir : S.CHB_Client.Checked = True : S.CHB_Sub.Checked = False
            S.CmdSave_Click(Nothing, Nothing)
            ' This settings form marks an accepted save with DialogResult.OK, where the other
            ' forms use Yes.
            Assert.Equal(DialogResult.OK, S.DialogResult)
            Assert.Equal(Dir, ESH_Back.Back_UP_Dir)
            ' From here on, E_Data points at period 8106, so the backup, the insert and the
            ' restore all act on it.
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 8106, True))
            E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe = 8106")
            Dim B As New Frm_ST_Back_Up
            B.Show()
            ' The backup form proposes the open period and a file name inside the saved folder.
            Assert.Equal("دوره 8106", B.cmbDore.Text)
            Dim File As String = B.txtDir.Text
            Assert.StartsWith(Dir, File)
            B.CmdSave_Click(Nothing, Nothing)
            B.Close()
            Assert.True(IO.File.Exists(File))
            Dim P As New ESH.Data.Databank.ESH_ParametrCollection
            P.Add("@Name", SqlDbType.VarChar, "بعد از پشتيبان")
            Assert.True(E_Data.ExecuteNonquery(Nothing, "Insert Into S_Shobe (Code_Shobe,Name_Shobe,BGN) Values (8106,@Name,1)", CommandType.Text, P.Params))
            Assert.True(ESH_Back.Restore_Database(Load_Form, Dore_DbName, File))
            Assert.Equal(0, Count(E_Data, "Select Count(*) From S_Shobe Where Code_Shobe = 8106"))
            ' User 1 is still found after the restore, so the restored period is whole and still
            ' open.
            Assert.Equal(1, Count(E_Data, "Select Count(*) From User_Setting Where Code_User = 1"))
        Finally
            ' Reopens period 1 before the cleanup, so E_Data no longer points at period 8106.
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
            ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore = 8106")
            Dim P As New ESH.Data.Databank.ESH_ParametrCollection
            P.Add("@Dir", SqlDbType.VarChar, Old.Rows(0)("Back_Dir") & "")
            P.Add("@Client", SqlDbType.Bit, Old.Rows(0)("Back_Client"))
            P.Add("@Sub", SqlDbType.Bit, Old.Rows(0)("Back_Sub"))
            ESH_SData.ExecuteNonquery(Nothing, "Update Setting Set Back_Dir=@Dir,Back_Client=@Client,Back_Sub=@Sub", CommandType.Text, P.Params)
            ' Runs only after the old values are back in Setting.
            MDL_Back_UP_Setting()
        End Try
    End Sub
#End Region

#Region "Notes, SQL console"
    ' A day's note is written on first save and rewritten on the next.
    <Fact>
    Public Sub Note_Of_A_Day_Saved_And_Edited()
        Behind_Lock.Open()
        E_Data.Sql_Command(Nothing, "Delete From K_Yaddasht Where Date_Y In ('1481/01/01','1481/01/02')")
        For Each D As String In {"1481/01/01", "1481/01/02", "1481/01/02"}
            ' TableName carries the note's date to the form.
            Dim F As New Frm_K_Yaddasht With {.TableName = D}
            F.Show()
            F.txtMatn.Text = "يادداشت " & F.txtMatn.Text.Length
            F.CmdSave_Click(Nothing, Nothing)
            Assert.Equal(DialogResult.Yes, F.DialogResult)
        Next
        Assert.Equal("يادداشت 0", E_Data.Find_Data(Nothing, "Select Matn_Y From K_Yaddasht Where Date_Y = '1481/01/01'"))
        Assert.Equal("يادداشت 9", E_Data.Find_Data(Nothing, "Select Matn_Y From K_Yaddasht Where Date_Y = '1481/01/02'"))
        E_Data.Sql_Command(Nothing, "Delete From K_Yaddasht Where Date_Y In ('1481/01/01','1481/01/02')")
    End Sub

    ' The console runs a command (with the program's own word of success), lists a query, and shows
    ' the database's refusal of a wrong statement.
    <Fact>
    Public Sub Sql_Console_Runs_Commands_Lists_Queries_And_Reports_Errors()
        Behind_Lock.Open()
        ' The console's commands run against E_Data, where the test checks their effect.
        Dim F As New frm_ST_SQL(1)
        F.Show()
        ' Deleting 8107 first means the insert below meets no existing row, and it also checks the
        ' console's exact success message.
        F.txtSQL.Text = "Delete From S_Shobe Where Code_Shobe = 8107"
        F.CmdRun_Click(Nothing, Nothing)
        Assert.Equal("دستورات با موفقیت اجرا شد", E_Error.Last_Message)
        F.txtSQL.Text = "Insert Into S_Shobe (Code_Shobe,Name_Shobe,BGN) Values (8107,N'شعبه 8107',1)"
        F.CmdRun_Click(Nothing, Nothing)
        F.txtSQL.Text = "Select Top 1 Name_Shobe From S_Shobe Where Code_Shobe = 8107"
        F.CmdRun_Click(Nothing, Nothing)
        ' A query fills the grid with a DataTable whose first cell is the selected name.
        Assert.Equal("شعبه 8107", CType(F.DGW.DataSource, DataTable).Rows(0)(0))
        F.txtSQL.Text = "Insert Into S_Shobe (Code_Shobe,Name_Shobe,BGN) Values (8107,N'شعبه 8107',1)"
        ' Running the same insert twice must fail. Clearing the message first shows the failure
        ' produced a message of its own, not the earlier success one.
        E_Error.Last_Message = ""
        F.CmdRun_Click(Nothing, Nothing)
        Assert.NotEqual("دستورات با موفقیت اجرا شد", E_Error.Last_Message)
        Assert.NotEqual("", E_Error.Last_Message)
        F.Close()
        E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe = 8107")
    End Sub
#End Region

#Region "Shortcuts"
    ' A user's shortcut buttons are written in his name and come back on his desktop, and only his.
    <Fact>
    Public Sub Shortcuts_Saved_For_A_User_Come_Back_On_His_Desktop()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User = 8108")
        Save_User(8108, "s", "s")
        ' A plain form holds the buttons that MDL_Short_Obj builds from each anonymous
        ' description. cLeft is 20 + length * 5, so 85 for "zn_ST_Company" (13 letters) and 70 for
        ' "zn_ST_Dore" (10 letters).
        Dim F As New Form
        For Each K As String In {Z_SH.Ze_Noe_Main.zn_ST_Company.ToString, Z_SH.Ze_Noe_Main.zn_ST_Dore.ToString}
            MDL_Short_Obj(F, New Button, New With {.Name = K, .cColor = Color.Gold, .cTop = 10, .cLeft = 20 + K.Length * 5, .Caption = "دكمه " & K, .cWidth = 90, .cHeight = 40, .Pic = CType(Nothing, Image)})
        Next
        Assert.True(MDL_Short_Save_Data(F, 8108))
        ' Saving the same buttons a second time still leaves two rows, so a save replaces the
        ' user's rows instead of adding to them.
        Assert.True(MDL_Short_Save_Data(F, 8108)) ' saved again, not doubled
        Assert.Equal(2, Count(E_Data, "Select Count(*) From User_ShortCut Where Code_User = 8108"))
        Dim Mdi = Sarresid.My.MyProject.Forms.MdiMainForm
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 8108, "s", False))
        ' Short_Load puts the current user's saved buttons on the main window, named by their key.
        Mdi.Short_Load()
        Dim B As Control = Mdi.Controls(Z_SH.Ze_Noe_Main.zn_ST_Dore.ToString)
        Assert.Equal("دكمه zn_ST_Dore", B.Text)
        ' The colours are compared through ToArgb, because Color equality also compares the
        ' colour's name, and a known colour such as Gold does not equal a colour loaded from its
        ' value.
        Assert.Equal(Color.Gold.ToArgb, B.BackColor.ToArgb)
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Mdi.Short_Load()
        ' Reloaded for user 1, the main window has no button of that name showing 8108's caption.
        Assert.False(Mdi.Controls.ContainsKey(Z_SH.Ze_Noe_Main.zn_ST_Dore.ToString) AndAlso Mdi.Controls(Z_SH.Ze_Noe_Main.zn_ST_Dore.ToString).Text = "دكمه zn_ST_Dore")
        E_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User = 8108")
    End Sub
#End Region

#Region "Excel import, update, server, about, command-line restore"
    ' Runs Act on each form the click shows (a modal one too) and closes it, then returns.
    Private Shared Sub Click_With(ByVal Item As ToolStripMenuItem, ByVal Act As Action(Of Form))
        ' Before lists the forms already open, so the timer handles only forms the click shows.
        Dim Before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim T As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               ' The timer stops itself while it handles forms, so it does not
                               ' fire again while Act runs.
                               T.Stop()
                               Dim Shown As List(Of Form) = Application.OpenForms.Cast(Of Form).Except(Before).ToList
                               For Each F As Form In Shown
                                   Try
                                       Act(F)
                                   Finally
                                       ' The form is closed even when Act throws, so a modal form
                                       ' still returns control to PerformClick.
                                       F.Close()
                                   End Try
                               Next
                               ' If nothing has appeared yet, the timer is started again, so it
                               ' keeps polling every 200 ms until the click's form shows.
                               If Shown.Count = 0 Then T.Start()
                           End Sub
        T.Start()
        ' For a modal form, PerformClick returns only after the timer has closed it. If the click
        ' shows nothing modal, it returns at once and the timer is stopped on the next line.
        Item.PerformClick()
        T.Stop()
    End Sub

    ' An import defined in S_Import_Excell reads a sheet of two rows into the branches; the same
    ' sheet again is refused by the import's check, with the program's message.
    <Fact>
    Public Sub Excel_Import_Stores_The_Sheet_Rows_And_Its_Check_Refuses_Repeats()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe In (8110,8111)")
        E_Data.Sql_Command(Nothing, "Delete From S_Import_Excell Where Code_Import = 8110")
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        ' The import statement reads the sheet from #Import_Excell, casts its Code to int and sets
        ' BGN to 1.
        P.Add("@Import", SqlDbType.VarChar, "Insert Into S_Shobe (Code_Shobe,Name_Shobe,BGN) Select Cast(Code As int),Name,1 From #Import_Excell")
        ' The check returns the sheet's codes that already exist as branches; rows it returns make
        ' the import refuse.
        P.Add("@Check", SqlDbType.VarChar, "Select Code From #Import_Excell Where Cast(Code As int) In (Select Code_Shobe From S_Shobe)")
        ' The values follow the table's column order: code, title, import statement, check
        ' statement, an empty value and 1.
        Assert.True(E_Data.ExecuteNonquery(Nothing, "Insert Into S_Import_Excell Values (8110,'شعب 8110',@Import,@Check,'',1)", CommandType.Text, P.Params))
        Dim Sheet As String = IO.Path.Combine(IO.Path.GetTempPath, "sys_import.csv")
        IO.File.WriteAllText(Sheet, "Code,Name" & vbLf & "8110,شعبه وارده" & vbLf & "8111,""شعبه, دوم""" & vbLf, System.Text.Encoding.UTF8)
        Dim Said As New List(Of String)
        Click_With(Sarresid.My.MyProject.Forms.MdiMainForm.Mt_S_Excel,
                   Sub(F)
                       Dim X As frm_Import_Excell = F
                       ' What the file button sets after its dialog.
                       GetType(frm_Import_Excell).GetField("DT", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(X, frm_Import_Excell.Read_Sheet(Sheet))
                       ' The import is chosen by its exact title.
                       X.CMB_Import.SelectedIndex = X.CMB_Import.FindStringExact("شعب 8110")
                       ' The first save imports the sheet's two rows. The second finds both codes
                       ' already present, so the check refuses it with the message recorded next.
                       For I As Integer = 1 To 2
                           X.CmdSave.PerformClick()
                           Said.Add(E_Error.Last_Message)
                       Next
                   End Sub)
        Assert.Equal({"تعداد 2 رديف وارد شد", "رديفهاي نمايش داده شده قابل ورود نيستند"}, Said)
        Assert.Equal("شعبه, دوم", E_Data.Find_Data(Nothing, "Select Name_Shobe From S_Shobe Where Code_Shobe = 8111"))
        Assert.Equal(2, Count(E_Data, "Select Count(*) From S_Shobe Where Code_Shobe In (8110,8111)"))
        E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe In (8110,8111)")
        E_Data.Sql_Command(Nothing, "Delete From S_Import_Excell Where Code_Import = 8110")
    End Sub

    ' Update: with no update server the program goes on at its version (no Ignore, so no End).
    ' Settings from the server (a hidden item): none come, and the program says so. About: the
    ' program's name and version in a box titled as the item.
    <Fact>
    Public Sub Update_Server_Settings_And_About_From_The_Menu()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Dim Mdi = Sarresid.My.MyProject.Forms.MdiMainForm
        Dim Shown As New List(Of String)
        ' The update item is expected to show exactly one form, frm_Update.
        Click_With(Mdi.Mt_ST_Update, Sub(F) Shown.Add(F.Name))
        Assert.Equal({"frm_Update"}, Shown)
        E_Error.Last_Message = ""
        ' The server item is clicked directly, without the timer, and its result is read from its
        ' message.
        Mdi.Mt_ST_Server.PerformClick()
        Assert.Equal("هیچ دستوری یافت نشد", E_Error.Last_Message)
        Shown.Clear()
        Click_With(Mdi.Mt_ST_About, Sub(F) Shown.Add(F.Text))
        ' The about box's title is the menu item's own text.
        Assert.Equal({Mdi.Mt_ST_About.Text}, Shown)
    End Sub

    ' The command line "&U,company,period,user,password&R,file" logs in to the period and restores
    ' it from the file, as subMain.Main does: a branch deleted after the backup comes back.
    <Fact>
    Public Sub Command_Line_Restore_Brings_Back_A_Period_From_Its_Backup()
        Behind_Lock.Open()
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, "sys_8109.BAK")
        ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore = 8109")
        ' Dropping the schema makes opening period 8109 below build a fresh database.
        ESH_SData.Sql_Command(Nothing, "Drop Schema If Exists EHS_Maly_1_8109 Cascade")
        ESH_SData.Sql_Command(Nothing, "Insert Into E_Dore (Code_Dore,Name_Dore,Code_Comp,Date_S,Date_E) Values (8109,'دوره 8109',1,'1489/01/01','1489/12/29')")
        Try
            Assert.True(Mdl_UserCheck(Load_Form, 1, 8109, 1, "123"))
            Assert.True(E_Data.Sql_Command(Nothing, "Insert Into S_Shobe (Code_Shobe,Name_Shobe,BGN) Values (8109,'شعبه 8109',1)"))
            ' The backup is taken while branch 8109 exists; the branch is then deleted, and period
            ' 1 is reopened so the command line has to log in to 8109 on its own.
            Assert.True(ESH_Back.Back_Data(Load_Form, Dore_DbName, File))
            E_Data.Sql_Command(Nothing, "Delete From S_Shobe Where Code_Shobe = 8109")
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
            Dim xCom() As String = Split("&U,1,8109,1,123&R," & File, "&"), xCom_Sub() As String = Split(xCom(1), ",")
            Assert.True(Mdl_UserCheck(Load_Form, xCom_Sub(1), xCom_Sub(2), xCom_Sub(3), xCom_Sub(4)))
            Assert.True(ESH_Back.Restore_Database(Load_Form, Dore_DbName, Mid(xCom(2), 3)))
            ' The restore brought back the branch deleted after the backup.
            Assert.Equal("شعبه 8109", E_Data.Find_Data(Nothing, "Select Name_Shobe From S_Shobe Where Code_Shobe = 8109"))
        Finally
            ' Logs back in to period 1 as the administrator before the period and its schema are
            ' removed.
            Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123"))
            ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore = 8109")
            ESH_SData.Sql_Command(Nothing, "Drop Schema If Exists EHS_Maly_1_8109 Cascade")
        End Try
    End Sub
#End Region

End Class
