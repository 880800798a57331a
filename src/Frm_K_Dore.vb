Imports ESH.Data
Imports ESH.Error

''' <summary>
''' Carries the open cheques into the next period, as Frm_HS_Dore carries the balances: the next
''' period's database is found through E_Dore/E_Company and Dore_Name_DB and written by name. A
''' cheque still open (Open_States) is closed here (BGN 10, which Mdl_K_Sanad_Dore refuses to
''' change) and copied there with its treasury vouchers (Code_KS and, for a received cheque, its
''' first voucher Code_FKS, whose lines Frm_K_Vosol reverses), renumbered after that period's last
''' voucher. The bank, account, cheque-book and cash-box rows they name are added where missing.
''' A cheque whose number the next period already holds is left.
''' </summary>
Public Class Frm_K_Dore
    Inherits Frm_Dore_Base

    Public Sub New()
        Name = "Frm_K_Dore"
        Text = "انتقال چكها به دوره بعد"
    End Sub

    ''' <summary>
    ''' Issued: blank leaves, guarantee and dated cheques; received: guarantee, dated and on-demand
    ''' cheques in hand, those passed on and those at the bank. A passed, cashed, lost, bounced or
    ''' cancelled cheque has ended.
    ''' </summary>
    Public Shared Function Open_States(ByVal IS_Received As Boolean) As String
        If IS_Received Then Return String.Join(",", New Integer() {CInt(Zen_Noe_Check.v_Entezami), CInt(Zen_Noe_Check.v_Modat), CInt(Zen_Noe_Check.v_Naghd), CInt(Zen_Noe_Check.V_Kharj), CInt(Zen_Noe_Check.V_Hesab)})
        Return String.Join(",", New Integer() {CInt(Zen_Noe_Check.c_Kham), CInt(Zen_Noe_Check.c_Entezami), CInt(Zen_Noe_Check.c_Sodor_Modat)})
    End Function

    ''' <summary>
    ''' The statements of the transfer into database DB2, in order; @Base is added to the voucher
    ''' numbers.
    ''' </summary>
    Public Shared Function Transfer_SQL(ByVal DB2 As String) As String()
        Dim S As New List(Of String)
        For Each T As String() In {New String() {"K_Bank", "Code_K_Bank"}, New String() {"K_HBank", "Code_HB"}, New String() {"K_Daste", "Code_KD"}, New String() {"K_Sandogh", "Code_HS"}}
            S.Add(String.Format("insert into {0}.dbo.{1} Select T1.* From {1} T1 Left Join {0}.dbo.{1} T2 On T1.{2} = T2.{2} Where T2.{2} is null", DB2, T(0), T(1)))
        Next
        Dim C_S As String = "Code_K_Noe In (" & Open_States(False) & ") AND Code_Check Not In (Select Code_Check From " & DB2 & ".dbo.K_Check_S)"
        Dim C_V As String = "Code_K_Noe In (" & Open_States(True) & ") AND Code_VC Not In (Select Code_VC From " & DB2 & ".dbo.K_V_Check)"
        S.Add("Update K_Check_S Set BGN = 10 Where BGN <> 10 AND " & C_S)
        S.Add("Update K_V_Check Set BGN = 10 Where BGN <> 10 AND " & C_V)
        C_S = "BGN = 10 AND " & C_S
        C_V = "BGN = 10 AND " & C_V
        Dim KS As String = "(Select Code_KS From K_Check_S Where " & C_S & ") Or Code_KS In (Select Code_KS From K_V_Check Where " & C_V & ") Or Code_KS In (Select Code_FKS From K_V_Check Where " & C_V & ")"
        S.Add("Insert Into " & DB2 & ".dbo.K_Sanad (Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Check,Code_KN,Code_VR,Code_VC,Code_HB,Code_Shobe) " &
              "Select Code_KS + @Base,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Check,Code_KN,Code_VR,Code_VC,Code_HB,Code_Shobe From K_Sanad Where Code_KS In " & KS)
        S.Add("Insert Into " & DB2 & ".dbo.K_SSanad (Code_KS,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,BGN,Is_Master) " &
              "Select Code_KS + @Base,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,BGN,Is_Master From K_SSanad Where Code_KS In " & KS & " Order By ID_KSS")
        S.Add("Insert Into " & DB2 & ".dbo.K_Check_S Select * From K_Check_S Where " & C_S)
        S.Add("Insert Into " & DB2 & ".dbo.K_V_Check Select * From K_V_Check Where " & C_V)
        S.Add("Update " & DB2 & ".dbo.K_Check_S Set Code_KS = Code_KS + @Base, BGN = 1 Where BGN = 10")
        S.Add("Update " & DB2 & ".dbo.K_V_Check Set Code_KS = Code_KS + @Base, Code_FKS = Code_FKS + @Base, BGN = 1 Where BGN = 10")
        Return S.ToArray
    End Function

    Protected Overrides Sub SMA()
        E_Data.SMA(Me, DGW, "Select 'صادره' as [نوع],Code_Check as [شماره],Price as [مبلغ],Date_V as [تاريخ سررسيد],Babat as [بابت],Code_K_Noe as [وضعيت] From K_Check_S Where BGN <> 10 AND Code_K_Noe In (" & Open_States(False) & ")" &
                " Union All Select 'دريافتي',Code_VC,Price,Date_V,Babat,Code_K_Noe From K_V_Check Where BGN <> 10 AND Code_K_Noe In (" & Open_States(True) & ")", 2)
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not Asked("چكهاي باز", True) Then Exit Sub
        If Transfer(Me, Name_Dore_2) Then
            E_Error.MDL_MsgBox("چكهاي باز به دوره جديد منتقل شد", ESH_Error.Noe_Msgbox.vbInformation_Ok, "")
            SMA()
        End If
    End Sub

    ''' <summary>
    ''' Runs the transfer in one transaction.
    ''' </summary>
    Public Shared Function Transfer(ByVal Meform As Form, ByVal DB2 As String) As Boolean
        Dim KP As New Databank.ESH_ParametrCollection
        KP.Add("@Base", SqlDbType.Int, E_Data.Max_Data(Meform, DB2 & ".dbo.K_Sanad", "Code_KS", 1) - 1)
        E_Data.Begin_Transaction("KDR")
        For Each SQL As String In Transfer_SQL(DB2)
            If Not E_Data.ExecuteNonquery(Meform, SQL, CommandType.Text, KP.Params) Then
                E_Data.RollBack_Transaction(Meform, "KDR")
                Return False
            End If
        Next
        E_Data.Commit_Transaction("KDR")
        Return True
    End Function
End Class
