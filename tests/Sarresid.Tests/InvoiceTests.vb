' Tests of the invoices' stock: what a purchase and a sale of the same goods leave, as the program computes it.
Imports Xunit
Imports Sarresid

Public Class InvoiceTests
    Private Shared ReadOnly Property Load_Form As Form
        Get
            Return Sarresid.My.MyProject.Forms.Frm_ST_Load
        End Get
    End Property

    ' The sample period, opened as a first start opens it (as SchemaTests does).
    Private Shared Sub Open_Dore()
        If Not ESH_SData.Dir_Server(ID_Server) Then Throw New Exception("Dir_Server")
        Assert.True(Mdl_Setting_File_Load())
        Assert.True(ESH_SData.Database_Open(ESH_SData.db_Name, ESH_SData.db_Name, "\Setting\", True))
        Mdl_Setting_Update_Master()
        Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
    End Sub

    ' One invoice of one line, stored as Frm_A_Faktor.S_Data stores it: the line's Noe_FF is +1 for
    ' a purchase and -1 for a sale.
    Private Shared Sub Faktor(ByVal Code_F As Long, ByVal Noe_F As Integer, ByVal Noe_FF As Integer, ByVal Num As Double)
        Dim Code_H As String = E_Data.Find_Data(Load_Form, "Select Code_H From H_Hesab Order By Code_H")
        Assert.True(E_Data.Sql_Command(Load_Form, "Delete From A_Faktor Where Code_F = " & Code_F))
        Assert.True(E_Data.Sql_Command(Load_Form, "INSERT INTO A_Faktor (Code_F,Date_F,SN_F,Code_H,Level_U,Sharh_F,Name_F,Tavasot,Tel,Takhfif_F,Code_User,ID_SYS,Noe_F,BGN,BGM,Price_Kol,IS_MAL,Price_Mal,Price_Avarez) " &
            "VALUES (" & Code_F & ",'1402/01/01','','" & Code_H & "',1,'','','','',0,1,1," & Noe_F & ",1,0,0,0,0,0)"))
        Assert.True(E_Data.Sql_Command(Load_Form, "INSERT INTO A_Faktor_DTL (Code_F,Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,Noe_FF) " &
            "VALUES (" & Code_F & ",9901,9901,'',9901," & Num & ",1,1000,0,0,0," & Noe_FF & ")"))
    End Sub

    ' Purchase 10, sell 3: 7 left, in the stock function the sales check reads and in the stock report.
    <Fact>
    Public Sub Purchase_Ten_Sell_Three_Leaves_Seven()
        Open_Dore()
        E_Data.Sql_Command(Load_Form, "Delete From A_Faktor_DTL Where Code_K = 9901")
        E_Data.Sql_Command(Load_Form, "Delete From A_T_Kala Where Code_K = 9901")
        E_Data.Sql_Command(Load_Form, "Delete From A_T_Anbar Where Code_AN = 9901")
        E_Data.Sql_Command(Load_Form, "Delete From A_Vahed Where Code_VH = 9901")
        Assert.True(E_Data.Sql_Command(Load_Form, "INSERT INTO A_Vahed (Code_VH,Name_VH) VALUES (9901,'V')"))
        Assert.True(E_Data.Sql_Command(Load_Form, "INSERT INTO A_T_Anbar (Code_AN,Name_AN,Noe_Anbar,BGN) VALUES (9901,'A',0,1)"))
        Assert.True(E_Data.Sql_Command(Load_Form, "INSERT INTO A_T_Kala (Code_K,Name_K,Code_VH,BGN) VALUES (9901,'K',9901,1)"))
        Faktor(1199901, Mdls_Anbar.Zen_Noe_Faktor.F_Kharid, 1, 10)
        Faktor(2199901, Mdls_Anbar.Zen_Noe_Faktor.F_Forosh, -1, 3)

        Assert.Equal(7.0, CDbl(E_Data.Find_Data(Load_Form, "Select dbo.A_Mojody(9901,9901,0,'1402/12/29')")))
        ' A sale of the 7 left passes the sales check.
        Mdls_Anbar.IS_A_Mojody_Manfi = False
        Assert.True(Mdls_Anbar.Mdl_A_Mojodi(Load_Form, 7, 0, 9901, 9901, 0, "1402/12/29", False))

        Dim SQL As String = Frm_A_G_Report.Mojodi_SQL(Zen_Noe_Prv.zn_A_Mojodi, "", "", " AND K.Code_K = 9901", "", True)
        Dim DS As New DataSet
        Assert.True(E_Data.Open_Data(Load_Form, DS, SQL, Nothing, "DB"))
        Assert.Equal(1, DS.Tables("DB").Rows.Count)
        Assert.Equal(10.0, CDbl(DS.Tables("DB").Rows(0)("Num_V")))
        Assert.Equal(7.0, CDbl(DS.Tables("DB").Rows(0)("Num_M")))
    End Sub
End Class
