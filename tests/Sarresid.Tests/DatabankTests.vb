' Tests of ESH.Data.Databank: the program's T-SQL, translated, runs on PostgreSQL and answers as SQL Server would.
Imports ESH.Data
Imports Sarresid

Public Class DatabankTests
    ' A fresh database (schema) of its own, on the server that Setting\Server.ini names.
    Private Shared Function New_Db(ByVal Name As String) As Databank
        Dim D As New Databank(Name, "sa", "<DB_PASSWORD>", Sarresid.MdlsPoblic.ESH_Public, Sarresid.MdlsPoblic.E_Error, 300)
        Assert.True(D.Dir_Server(-1))
        D.Sql_Command(Nothing, "DROP SCHEMA IF EXISTS """ & Name.ToLowerInvariant() & """ CASCADE")
        Assert.True(D.Database_Open(Name, "No_Template", "\Test\"))
        Return D
    End Function

    <Fact>
    Public Sub Update_Probe_Sees_The_Table_The_Update_Creates()
        Dim D As Databank = New_Db("EHS_Test_Probe")
        Const Probe As String = "select xtype from dbo.sysobjects where id = object_id(N'[dbo].[Setting]')"
        Assert.Null(D.Find_Data(Nothing, Probe))
        Assert.True(D.Sql_Command(Nothing, "CREATE TABLE [dbo].[Setting]([Code_Set] [int] NOT NULL," & vbTab & "[Titr_Report] [varchar](100) COLLATE Arabic_CI_AS NOT NULL," &
            vbTab & "[Date_Set] [datetime] NOT NULL, CONSTRAINT [PK_Setting] PRIMARY KEY CLUSTERED ([Code_Set] ASC )WITH (IGNORE_DUP_KEY = OFF) ON [PRIMARY] ) ON [PRIMARY]"))
        Assert.Equal("U", CStr(D.Find_Data(Nothing, Probe)).Trim())
        Assert.True(D.Sql_Command(Nothing, "Insert into Setting (Code_Set,Titr_Report,Date_Set) values  ( 1,N'شركت نمونه',getdate())"))
        Dim Second As Object = Nothing
        Assert.Equal("شركت نمونه - 1", D.Find_Dual_Data(Nothing, "Select TOP 1 Titr_Report + ' - ' + Cast(Code_Set as varchar), isnull(Len('ab  '), 0) From dbo.Setting", Second))
        Assert.Equal(2, CInt(Second))
    End Sub

    ' A UNION without ORDER BY comes back sorted on its columns, as SQL Server's sort gives it; one with
    ' its own ORDER BY keeps it, and a UNION ALL keeps its rows as they come.
    <Fact>
    Public Sub Union_Comes_Back_In_The_Order_SQL_Server_Gives()
        Dim D As Databank = New_Db("EHS_Test_Union")
        Dim Rows = Function(Sql As String) As String
                       Dim DS As New DataSet
                       Assert.True(D.Open_Data(Nothing, DS, Sql))
                       Return String.Join(",", DS.Tables("DB").Rows.Cast(Of DataRow).Select(Function(R) R(0) & R(1)))
                   End Function
        Assert.Equal("1a,2a,2b", Rows("Select 2, 'b' Union Select 1, (Select 'a') Union Select 2, 'a'"))
        Assert.Equal("2b,1a", Rows("Select 2 as N, 'b' as M Union Select 1, 'a' Order By N Desc"))
        Assert.Equal("2b,1a", Rows("Select 2, 'b' Union All Select 1, 'a'"))
    End Sub

    <Fact>
    Public Sub Function_From_The_Updates_Computes_As_Its_Comment_Says()
        Dim D As Databank = New_Db("EHS_Test_Func")
        ' Mdls_Update.Dore_91.vb, 1390/04/03: @Noe 1, @Price_Kol 250000 and @Darsad 3 give 7500.
        Assert.True(D.Sql_Command(Nothing, "Create FUNCTION [dbo].[VH_Jame] (@Noe as tinyint,@Darsad as int,@Price_Kol money,@Price_Jame money)  RETURNS int AS " &
            "BEGIN  declare @Jame money if @Noe = 0 begin Set @Jame = @Darsad end if @Noe = 1 begin Set @Jame = @Price_Kol / 100 * @Darsad  end" &
            " if @Noe = 2 begin Set @Jame = @Price_Jame / 100 * @Darsad  end return @Jame end", True))
        Assert.Equal(7500, CInt(D.Find_Data(Nothing, "Select dbo.VH_Jame(1, 3, 250000, 0)")))
        Assert.Equal(3, CInt(D.Find_Data(Nothing, "Select dbo.VH_Jame(0, 3, 250000, 0)")))
        Assert.Null(D.Find_Data(Nothing, "Select dbo.VH_Jame(5, 3, 250000, 0)"))
    End Sub

    <Fact>
    Public Sub Temp_Table_Skips_Its_Identity_On_Positional_Insert_And_Is_Dropped()
        Dim D As Databank = New_Db("EHS_Test_Tmp")
        Dim Tmp As String = "#TMP_Test_1234"
        Assert.True(D.Sql_Command(Nothing, "CREATE TABLE  " & Tmp & " (ID_FF bigInt IDENTITY(1,1) NOT NULL,Code_K int NOT NULL,Sharh_K varchar(50) COLLATE Arabic_CI_AS NULL)", True))
        Assert.True(D.Sql_Command(Nothing, "Insert into " & Tmp & " Values(7,'a') Insert into " & Tmp & " Values(9,'b')", True))
        Dim DS As New DataSet
        Assert.True(D.Open_Data(Nothing, DS, "Select ROW_NUMBER() OVER(ORDER BY ID_FF DESC) as 'radif', ID_FF, Code_K From " & Tmp & " Order By ID_FF"))
        Assert.Equal(2, DS.Tables("DB").Rows.Count)
        Assert.Equal({2L, 1L, 7L}, DS.Tables("DB").Rows(0).ItemArray.Select(Function(V) CLng(V)).ToArray())
        Assert.True(D.Sql_Command(Nothing, " Del_Filde " & Tmp, True))
        Assert.Equal(0, CInt(D.Find_Data(Nothing, "select count(*) from pg_class where relname = 'tmp_test_1234'")))
    End Sub

    <Fact>
    Public Sub Column_Change_Under_A_View_And_Parameters_And_Rollback()
        Dim D As Databank = New_Db("EHS_Test_Alter")
        Assert.True(D.Sql_Command(Nothing, "Create Table K_Poshtiban (Code_PS int Not Null PRIMARY KEY, Price int Null)", True))
        Assert.True(D.Sql_Command(Nothing, "Create View V_PS as Select * From K_Poshtiban", True))
        ' Mdls_Update.Dore_92.vb 1392/04/02: add nullable, fill, then make Not Null; SQL Server lets a view stand over it.
        Assert.True(D.Sql_Command(Nothing, "Alter Table K_Poshtiban Add Price_K int Null", True, "", Nothing))
        Assert.True(D.Sql_Command(Nothing, "Alter Table K_Poshtiban Alter Column Price Money Not Null", True, "", Nothing))
        Dim P As New Databank.ESH_ParametrCollection
        P.Add("@Code_PS", SqlDbType.Int, 5, False, 0)
        P.Add("@Price", SqlDbType.Money, 1250.5, False, 0)
        P.Add("@Price_K", SqlDbType.Int, 0, True, 0)
        Assert.True(D.ExecuteNonquery(Nothing, "Insert into K_Poshtiban (Code_PS,Price,Price_K) Values(@Code_PS,@Price,@Price_K)", CommandType.Text, P.Params, True, 0))
        Assert.Equal(1250.5D, CDec(D.Find_Data(Nothing, "Select Price From V_PS Where Code_PS = 5")))
        Assert.Null(D.Find_Data(Nothing, "Select Price_K From K_Poshtiban Where Code_PS = 5"))
        Assert.Equal(6L, D.Max_Data(Nothing, "K_Poshtiban", "Code_PS", 1))
        Assert.True(D.Begin_Transaction("T1"))
        Assert.True(D.Sql_Command(Nothing, "Delete K_Poshtiban"))
        Assert.True(D.RollBack_Transaction(Nothing, "T1"))
        Assert.Equal(1, CInt(D.Find_Data(Nothing, "Select count(*) From V_PS")))
    End Sub

    ' A grid is headed by the names its SQL wrote (PostgreSQL would give date_v, noe_k), a
    ' Select * by the names of its table's DDL.
    <Fact>
    Public Sub Bank_Calendar_Heads_Its_Columns_As_Its_SQL_Writes_Them()
        Behind_Lock.Open()
        Dim F As New Frm_K_G_Taghvim
        F.Show()
        Assert.Equal({"Date_V", "Noe", "Code", "Price", "Noe_K"}, F.DGW.Columns.Cast(Of DataGridViewColumn).Select(Function(C) C.HeaderText).ToArray)
        F.Close()
        ' A later start has not run the update that made S_Shobe: Select * still gives its DDL's names.
        GetType(ESH.Data.Databank).GetField("Spelled", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        Dim DS As New DataSet
        Assert.True(E_Data.Open_Data(Nothing, DS, "Select * From S_Shobe"))
        Assert.Equal("Code_Shobe", DS.Tables(0).Columns(0).ColumnName)
    End Sub

    ' The user report's filter by record code casts the empty Code_SU of a login row to 0.
    <Fact>
    Public Sub User_Report_Filters_By_Record_Code_Past_Login_Rows()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        AddHandler ESH_Public.User_Log_Event, AddressOf MdlUser.Sarresid_User_Log
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Login, "", "ورود")
        ESH_Public.User_Log(4, "8119", "گزارش 8119")
        RemoveHandler ESH_Public.User_Log_Event, AddressOf MdlUser.Sarresid_User_Log
        Dim Rows As DataTable = Nothing
        On_Modal(Of Frm_Prv)(Sub(P) Rows = P.Report)
        Dim F As New Frm_ST_G_User
        F.Show()
        F.CHB_Delete.Checked = True : F.TxTCode1.Text = "8119" : F.TxTCode2.Text = "8119"
        F.CmdReport_Click(F.CmdReport, Nothing)
        F.Close()
        Assert.Equal("گزارش 8119", Rows.Rows(0)("Matn_SU"))
    End Sub

    ' An automatic voucher whose lines fail is rolled back, header too, and the next command still runs.
    <Fact>
    Public Sub Failed_Voucher_Lines_Roll_Back_Their_Header()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        E_Data.Sql_Command(Nothing, "Delete From HS_Sanad Where Code_S = 9910")
        Assert.False(MDL_HS_SAVE_SANAD_AUTO(Load_Form, Zen_Noe_Sanad_BGN.zn_Hs_Movaghat, 9910, 0, "1400/01/01", "خودكار", 1, 9910, 1, "Code_FA", "TMP_No_Lines", 0))
        Try
            Assert.Equal(0, CInt(E_Data.Find_Data(Nothing, "Select Count(*) From HS_Sanad Where Code_S = 9910")))
        Finally
            E_Data.RollBack_Transaction(Nothing, "SNA")
        End Try
    End Sub

    ' The start reads the graphic setting before the splash's server step; both work on the database Server.ini names.
    <Fact>
    Public Sub Start_Works_On_The_Database_That_Server_Ini_Names()
        Behind_Lock.Open()
        Dim Was As Databank = ESH_SData
        ESH_SData = New Databank("EHS_Setting", "sa", "<DB_PASSWORD>", ESH_Public, E_Error, 300)
        Try
            Mdl_Graphic_Setting_Load()
            Assert.True(ESH_SData.Dir_Server(ID_Server))
            Assert.Equal(ESH_SData.db_Database, ESH_SData.Find_Data(Nothing, "Select current_database()"))
        Finally
            ESH_SData = Was
        End Try
    End Sub

    ' The invoice's cost list reckons through dbo.VH_Jame (a money Darsad for its int parameter);
    ' the warehouse documents' next number compares left(Code_HF,2) with the kind.
    <Fact>
    Public Sub Cost_List_And_Warehouse_Number_Convert_Types_As_SQL_Server_Does()
        Behind_Lock.Open()
        Exec("Delete From A_T_Hazine Where Code_AHZ = @p0", 9913)
        Exec("Insert Into A_T_Hazine(Code_AHZ,Name_AHZ,BGN) Values(@p0,@p1,1)", 9913, "حمل")
        Dim FK As New Frm_A_Faktor() With {.TableName = CInt(Zen_Noe_Faktor.F_Kharid)}
        FK.Show()
        Dim Tmp As String = GetType(Frm_A_Faktor).GetField("Tmp_Hazine_Filde", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(FK)
        Assert.True(E_Data.Sql_Command(Nothing, "Insert Into " & Tmp & " (Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe) Values(9913,'حمل',0,250,1)"))
        Dim Prices As Object() = Nothing
        On_Modal(Of Frm_A_T_List)(Sub(L) Prices = L.DGW.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(5).Value).ToArray)
        FK.cmd_Hazine.Enabled = True : FK.cmd_Hazine.PerformClick()
        FK.Close()
        Assert.Equal({250L}, Prices.Select(Function(V) CLng(V)))
        E_Error.Last_Message = ""
        Assert.True(Mdl_AN_Max_Faktor_H(Load_Form, Zen_Noe_Faktor.H_Forosh) > 0)
        Assert.Equal("", E_Error.Last_Message)
    End Sub
End Class
