Imports ESH.Data
Imports ESH.Error

''' <summary>
''' Carries the warehouse stock into the next year, as Frm_HS_Dore carries the balances: the next
''' period's database is found through E_Dore/E_Company and Dore_Name_DB and written by name. The
''' stock of each good in each warehouse at the end of this period is the kardex's: the sum of
''' Num_F * Noe_FF in A_Mojody_List, valued at the kardex's rial price (Price_VR + Price_SR). It
''' enters the next period as one opening invoice of the purchase kind, numbered by A_Setting's
''' Code_Dore_K ("first-of-period invoice"), dated that period's start, on the purchase account
''' of A_Setting. The goods, warehouses and what they name are added there where missing.
''' </summary>
Public Class Frm_A_Dore
    Inherits Frm_Dore_Base

    Public Sub New()
        Name = "Frm_A_Dore"
        Text = "انتقال انبار به سال بعد"
    End Sub

    ''' <summary>
    ''' The stock at the end of the date given, per warehouse and good, with its unit value.
    ''' </summary>
    Public Shared Function Stock_SQL(ByVal Date_F As String) As String
        Return "Select M.Code_AN,M.Code_K,K.Name_K,K.Code_VH,Sum(Num_F * Noe_FF) as Num_M," &
               "Round(Sum(cast(Num_F as money) * Noe_FF * (Price_VR + Price_SR)) / NullIf(Sum(Num_F * Noe_FF),0),0) as Price_M " &
               "From A_Mojody_List M Inner Join A_T_Kala K On M.Code_K = K.Code_K Where Date_F <= '" & Replace(Date_F, "'", "''") & "' " &
               "Group By M.Code_AN,M.Code_K,K.Name_K,K.Code_VH Having Sum(Num_F * Noe_FF) > 0"
    End Function

    Protected Overrides Sub SMA()
        E_Data.SMA(Me, DGW, "Select Code_AN as [انبار],Code_K as [كد كالا],Name_K as [نام كالا],Num_M as [موجودي],Price_M as [نرخ] From (" & Stock_SQL(Dore_E_Date) & ") T Order By Code_AN,Code_K", 4)
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not Asked("موجودي انبارها", DGW.Rows.Count > 0) Then Exit Sub
        If Transfer(Me, Name_Dore_2, Dore_E_Date, Date_Dore_2) Then
            E_Error.MDL_MsgBox("موجودي انبارها به دوره جديد منتقل شد", ESH_Error.Noe_Msgbox.vbInformation_Ok, "")
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    ''' <summary>
    ''' Writes the opening invoice into database DB2 in one transaction; an invoice of that number
    ''' already there refuses it.
    ''' </summary>
    Public Shared Function Transfer(ByVal Meform As Form, ByVal DB2 As String, ByVal Date_E As String, ByVal Date_S2 As String) As Boolean
        Dim Code_H_K As Object = Nothing, Code_SF_K As Object = Nothing
        Dim Code_F As Long = Val(CInt(Zen_Noe_Faktor.F_Kharid) & Math.Max(1, Val(E_Data.Find_Dual_Data(Meform, "Select Code_Dore_K,Code_H_K,Code_SF_K From A_Setting", Code_H_K, Code_SF_K))))
        If Val(E_Data.Find_Data(Meform, "Select Count(*) From " & DB2 & ".dbo.A_Faktor Where Code_F = " & Code_F)) > 0 Then
            E_Error.MDL_MsgBox("فاكتور اول دوره " & Code_F & " در دوره جديد ثبت شده است", ESH_Error.Noe_Msgbox.MsgBox_Info, "")
            Return False
        End If
        Dim KP As New Databank.ESH_ParametrCollection
        KP.Add("@Code_F", SqlDbType.Int, Code_F)
        KP.Add("@Date_F", SqlDbType.VarChar, Date_S2)
        KP.Add("@SN_F", SqlDbType.VarChar, Mid(Code_F, 3))
        KP.Add("@Code_H", SqlDbType.VarChar, Code_H_K)
        KP.Add("@Code_SF", SqlDbType.Int, Code_SF_K, True)
        KP.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
        KP.Add("@Level_U", SqlDbType.Int, ESH_User.z_User.Level_User)
        KP.Add("@ID_SYS", SqlDbType.Int, ID_SYS)
        KP.Add("@Sharh_F", SqlDbType.VarChar, "موجودي اول دوره")
        Dim S As New List(Of String)
        For Each T As String() In {New String() {"H_Groh", "Code_Groh"}, New String() {"H_Hesab", "Code_H"}, New String() {"A_Vahed", "Code_VH"}, New String() {"A_T_Groh", "Code_A_Groh"},
                                   New String() {"A_T_Kaka_Noe", "Code_A_KNoe"}, New String() {"A_T_Hesab", "Code_AT"}, New String() {"A_T_Kala", "Code_K"}, New String() {"A_T_Anbar", "Code_AN"}}
            S.Add(String.Format("insert into {0}.dbo.{1} Select T1.* From {1} T1 Left Join {0}.dbo.{1} T2 On T1.{2} = T2.{2} Where T2.{2} is null", DB2, T(0), T(1)))
        Next
        S.Add("Insert Into " & DB2 & ".dbo.A_Faktor (Code_F,Date_F,SN_F,Code_H,Code_SF,Level_U,Sharh_F,Name_F,Tavasot,Tel,Takhfif_F,Code_User,ID_SYS,Noe_F,BGN,BGM,Price_Kol) " &
              "Select @Code_F,@Date_F,@SN_F,@Code_H,@Code_SF,@Level_U,@Sharh_F,'','','',0,@Code_User,@ID_SYS," & CInt(Zen_Noe_Faktor.F_Kharid) & ",1,1,isnull(Sum(Num_M * Price_M),0) From (" & Stock_SQL(Date_E) & ") T")
        S.Add("Insert Into " & DB2 & ".dbo.A_Faktor_DTL (Code_F,Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Price_M,Noe_FF) " &
              "Select @Code_F,Code_AN,Code_K,@Sharh_F,Code_VH,Num_M,1,Price_M,0,0,1 From (" & Stock_SQL(Date_E) & ") T Order By Code_AN,Code_K")
        E_Data.Begin_Transaction("ADR")
        For Each SQL As String In S
            If Not E_Data.ExecuteNonquery(Meform, SQL, CommandType.Text, KP.Params) Then
                E_Data.RollBack_Transaction(Meform, "ADR")
                Return False
            End If
        Next
        E_Data.Commit_Transaction("ADR")
        Return True
    End Function
End Class
