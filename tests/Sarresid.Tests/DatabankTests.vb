' Tests of ESH.Data.Databank: the program's T-SQL, translated, runs on PostgreSQL and answers as SQL Server would.
Imports ESH.Data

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

    <Fact>
    Public Sub Function_From_The_Updates_Computes_As_Its_Comment_Says()
        Dim D As Databank = New_Db("EHS_Test_Func")
        ' Mdls_Update.2.vb, 1390/04/03: @Noe 1, @Price_Kol 250000 and @Darsad 3 give 7500.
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
        ' Mdls_Update.3.vb 1392/04/02: add nullable, fill, then make Not Null; SQL Server lets a view stand over it.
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
End Class
