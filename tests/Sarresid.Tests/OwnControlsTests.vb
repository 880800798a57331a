Imports Sarresid
Imports Sarresid.MdlsPoblic

''' <summary>The program's own pickers: Z_SH finds a record by its code; Z_Date takes only Persian dates.</summary>
Public Class OwnControlsTests

    ''' <summary>The sample period, with a small table of stores.</summary>
    Private Shared Sub Open_Period()
        Behind_Lock.Open()
        E_Data.Sql_Command(Nothing, "IF OBJECT_ID('Own_Anbar') IS NOT NULL DROP TABLE Own_Anbar", True)
        Assert.True(E_Data.Sql_Command(Nothing, "Create Table Own_Anbar (Code_AN int NOT NULL, Name_AN varchar(50) NULL, BGN tinyint NOT NULL)", True))
        Assert.True(E_Data.Sql_Command(Nothing, "Insert Into Own_Anbar Values(7,N'انبار مركزي',1)", True))
        Assert.True(E_Data.Sql_Command(Nothing, "Insert Into Own_Anbar Values(8,N'انبار بسته',0)", True))
    End Sub

    <Fact>
    Public Sub Z_SH_Finds_A_Record_By_Its_Code_Within_Its_Filter()
        Open_Period()
        Dim Z As New Z_SH With {.z_Noe = Z_SH.Ze_Noe_Main.zn_A_T_Anbar, .z_Filde_Name = "Own_Anbar", .z_ID_Name = "Code_AN", .z_Name_Name = "Name_AN", .Z_SQL = " AND BGN = 1"}
        Dim Changes As Integer = 0
        AddHandler Z.Z_Change, Sub(sender As Object) Changes += 1

        Z.z_ID = 7
        Assert.Equal("انبار مركزي", Z.Text)
        Assert.Equal("7", Z.Null_String)
        Assert.Equal(1, Changes)

        ' Store 8 is left out by Z_SQL: the code stays as typed, with no name.
        Z.z_ID = 8
        Assert.Equal("", Z.Text)
        Assert.Equal("8", Z.z_ID)
        Assert.Equal(2, Changes)

        Z.Clear()
        Assert.Equal("0", Z.z_ID)
        Assert.Equal("Null", Z.Null_String)
    End Sub

    <Fact>
    Public Sub Z_Date_Takes_Persian_Dates_Only()
        Dim D As New Z_Date
        Assert.Equal("1403/01/05", D.Date_Format("1403/1/5"))
        Assert.Equal("1403/12/30", D.Date_Format("14031230"))
        Assert.Null(D.Date_Format("1402/12/30"))
        Assert.Null(D.Date_Format("1403/13/01"))
        Assert.Null(D.Date_Format("1403/07/31"))
        Assert.Null(D.Date_Format("1403/x/01"))
        D.Z_IS_No_Roz = True
        Assert.Equal("1403/07", D.Date_Format("1403/7"))

        ' Within the open period the date is taken and written in full.
        Dim S_Date As String = Dore_S_Date, E_Date As String = Dore_E_Date
        Try
            Sarresid.Mdls_Sarresid.Dore_S_Date = "1403/01/01"
            Sarresid.Mdls_Sarresid.Dore_E_Date = "1403/12/30"
            D.Z_IS_No_Roz = False
            D.z_IS_No_Sale = False
            D.Text = "1403/7/30"
            Assert.True(D.Check_Date())
            Assert.Equal("1403/07/30", D.Value)
        Finally
            Sarresid.Mdls_Sarresid.Dore_S_Date = S_Date : Sarresid.Mdls_Sarresid.Dore_E_Date = E_Date
        End Try
    End Sub
End Class
