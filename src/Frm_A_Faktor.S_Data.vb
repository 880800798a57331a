Imports ESH.Data

Partial Public Class Frm_A_Faktor
    Inherits ESH.Tools.Form

#Region "Totals"
    ''' <summary>
    ''' The invoice's totals from the goods total, the discount, the signed cost total kept in
    ''' Price_Hazine.Tag and the tax: tax and duty are their rates of the goods less the discount
    ''' when CHB_Mal is ticked, and the payable adds the costs and the tax to it. The agents are
    ''' paid from the invoice and change nothing the buyer owes.
    ''' </summary>
    Private Sub Price_Kala_Z_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles Price_Kala.Z_Change, CHB_Mal.CheckedChanged
        Dim Price_Net As Double = Price_Kala.z_Price - Price_Takhfif.z_Price
        Price_Mal.z_Price = IIf(CHB_Mal.Checked, Price_Darsad(Price_Net, Darsad_Mal) + Price_Darsad(Price_Net, Darsad_Avarez), 0)
        Price_Hazine.z_Price = Math.Abs(Val(Price_Hazine.Tag & ""))
        Price_Vizitor.z_Price = Sum_Vizitor(Price_Kala.z_Price, Price_Net, True)
        Price_Mandeh.z_Price = Price_Net + Val(Price_Hazine.Tag & "") + Price_Mal.z_Price
    End Sub

    ''' <summary>A new discount changes the percentage costs and agents, then the totals.</summary>
    Private Sub Price_Takhfif_Z_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles Price_Takhfif.Z_Change
        Price_Vizitor.Tag = Sum_Vizitor(Price_Kala.z_Price, Price_Kala.z_Price - Price_Takhfif.z_Price, False)
        Price_Hazine.Tag = Sum_Hazine(Price_Kala.z_Price, Price_Kala.z_Price - Price_Takhfif.z_Price)
        Price_Kala_Z_Change(Price_Kala, Nothing)
    End Sub

    ''' <summary>Darsad percent of Price, to the rial: 9 percent of 1,250,000 is 112,500.</summary>
    Friend Shared Function Price_Darsad(ByVal Price As Double, ByVal Darsad As Double) As Double
        Return Math.Round(Price * Darsad / 100)
    End Function

    ''' <summary>
    ''' The agents' total, valued as Mdl_A_Sanad_Vizitor posts them: Ravesh 0 is the amount itself,
    ''' 1 is Darsad percent of the goods total, 2 posts nothing. Signed, an agent debited (Noe 1)
    ''' counts against the others; IS_Abs adds every agent's amount as it is.
    ''' </summary>
    Private Function Sum_Vizitor(ByVal Price_Kala As Double, ByVal Price_Net As Double, ByVal IS_Abs As Boolean) As Double
        If Tmp_Vizit_Filde = Nothing Then Return 0
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me, DS, "Select Ravesh,Darsad,Noe From " & Tmp_Vizit_Filde, Nothing, "DB") Then Return 0
        Dim Sum As Double = 0
        For Each R As DataRow In DS.Tables("DB").Rows
            Dim Price_V As Double = 0
            Select Case CInt(R("Ravesh"))
                Case 0 : Price_V = CDbl(R("Darsad"))
                Case 1 : Price_V = Price_Darsad(Price_Kala, CDbl(R("Darsad")))
            End Select
            If CInt(R("Noe")) = 1 And Not IS_Abs Then Price_V = -Price_V
            Sum += Price_V
        Next
        Return Sum
    End Function

    ''' <summary>
    ''' Values each cost row as dbo.VH_Jame does in Frm_A_T_List (Ravesh 0 the amount itself, 1
    ''' Darsad percent of the invoice total after discount, 2 of the goods total), keeps it in the
    ''' row's Price_H, positive when added to the invoice (Noe 1) and negative when taken off (Noe 0),
    ''' and returns their sum: Mdl_A_Sanad posts abs(Price_H) on the side Noe gives.
    ''' </summary>
    Private Function Sum_Hazine(ByVal Price_Kala As Double, ByVal Price_Net As Double) As Double
        If Tmp_Hazine_Filde = Nothing Then Return 0
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me, DS, "Select ID_FHZ,Ravesh,Darsad,Noe From " & Tmp_Hazine_Filde, Nothing, "DB") Then Return 0
        Dim Sum As Double = 0
        For Each R As DataRow In DS.Tables("DB").Rows
            Dim Price_H As Double = 0
            Select Case CInt(R("Ravesh"))
                Case 0 : Price_H = CDbl(R("Darsad"))
                Case 1 : Price_H = Price_Darsad(Price_Net, CDbl(R("Darsad")))
                Case 2 : Price_H = Price_Darsad(Price_Kala, CDbl(R("Darsad")))
            End Select
            If CInt(R("Noe")) = 0 Then Price_H = -Price_H
            Dim P As New Databank.ESH_ParametrCollection
            P.Add("@Price_H", SqlDbType.Money, Price_H)
            P.Add("@ID", SqlDbType.BigInt, R("ID_FHZ"))
            If Not E_Data.ExecuteNonquery(Me, "Update " & Tmp_Hazine_Filde & " Set Price_H = @Price_H Where ID_FHZ = @ID", CommandType.Text, P.Params) Then Return Sum
            Sum += Price_H
        Next
        Return Sum
    End Function

    Private Sub cmd_Vizit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Vizit.Click, cmd_Hazine.Click
        Dim F As New Frm_A_T_List
        F.Price_Kol = Price_Kala.z_Price - Price_Takhfif.z_Price
        F.Price_Aghlam = Price_Kala.z_Price
        If sender.name = cmd_Vizit.Name Then
            MDL_Form_Load(Me, F, 1, Tmp_Vizit_Filde, False, True)
        Else
            MDL_Form_Load(Me, F, 2, Tmp_Hazine_Filde, False, True)
        End If
        Price_Takhfif_Z_Change(Price_Takhfif, Nothing)
    End Sub
#End Region

    ''' <summary>A new invoice at another branch takes that branch's next number.</summary>
    Private Sub Z_SH_Shobe_Z_Change(ByVal sender As Object) Handles Z_SH_Shobe.Z_Change
        If TableCode = 0 And Noe_Faktor <> 0 And IS_Shobe Then txtCode.Text = CStr(Mdl_AN_Max_Faktor(Me, Noe_Faktor, Val(Z_SH_Shobe.z_ID)))
    End Sub

#Region "S_Data"
    ''' <summary>
    ''' Saves the invoice, its lines, agents and costs from the temporary tables in one transaction
    ''' and posts its voucher (Mdl_A_Sanad); a pro-forma invoice moves no stock and posts nothing.
    ''' Lines go in with Noe_FF +1 for what comes into the warehouse (purchase, sales return) and -1
    ''' for what goes out (sale, purchase return), which is checked against the stock first.
    ''' </summary>
    Public Function S_Data() As Boolean
        Dim Code_F As Long = CLng(CInt(Noe_Faktor) & Val(txtCode.Text))
        If TableCode = 0 Or TableCode <> Code_F Then
            If E_Data.Find_Data(Me, "Select Code_F From A_Faktor Where Code_F =" & Code_F) <> Nothing Then
                E_Error.MDL_MsgBox("اين شماره فاکتور موجود مي باشد، لطفا شماره فاکتور ديگر وارد كنيد")
                txtCode.Text = CStr(Mdl_AN_Max_Faktor(Me, Noe_Faktor, 0))
                Focus_(txtCode)
                Return False
            End If
        End If

        Dim Noe_FF As Integer = 0
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.F_F_Barghasht : Noe_FF = 1
            Case Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.F_K_Barghasht : Noe_FF = -1
        End Select

        If Noe_FF = -1 Then
            Dim D_K As New DataSet
            If Not E_Data.Open_Data(Me, D_K, "Select Code_K,Code_AN,Sum(Num_F*Zarib) From " & Name_TMP_Data & " Group By Code_K,Code_AN", Nothing, "DB") Then Return False
            For Each R As DataRow In D_K.Tables("DB").Rows
                If Not Mdl_A_Mojodi(Me, CDbl(R(2)), 0, CLng(R(0)), CLng(R(1)), TableCode, Z_Date1.Text, False) Then Return False
            Next
        End If

        Dim Code_H As String = Nothing
        Dim Code_SF As Long = 0
        If IS_Person Then
            Select Case Noe_Faktor
                Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_Forosh
                    Code_H = E_Data.Find_Dual_Data(Me, "Select Code_H_K,Code_SF_K From A_T_Person Where Code_AP =" & Val(Z_Person.z_ID), Code_SF)
                Case Else
                    Code_H = E_Data.Find_Dual_Data(Me, "Select Code_H_F,Code_SF_F From A_T_Person Where Code_AP =" & Val(Z_Person.z_ID), Code_SF)
            End Select
        Else
            Code_H = Z_S_Hesab.z_ID
            Code_SF = Val(Z_S_Sarfasl.z_ID)
        End If

        Dim Price_Net As Double = Price_Kala.z_Price - Price_Takhfif.z_Price
        Dim Price_Mal_F As Double = IIf(CHB_Mal.Checked, Price_Darsad(Price_Net, Darsad_Mal), 0)
        Dim Price_Avarez As Double = IIf(CHB_Mal.Checked, Price_Darsad(Price_Net, Darsad_Avarez), 0)
        Dim Price_Kol As Double = Price_Net + Sum_Hazine(Price_Kala.z_Price, Price_Net) + Price_Mal_F + Price_Avarez

        Dim S_HF As String
        If TableCode = 0 Then
            S_HF = "INSERT INTO A_Faktor (Code_F,Date_F,Code_AP,Code_H,Code_SF,Code_Pr,Code_Hz,Takhfif_F,Sharh_F,SN_F,Name_F,Tavasot,Tel,Code_User,BGN,Noe_F,Level_U,ID_Sys,Price_Kol,Code_F_B,IS_MAL,Price_Mal,Price_Avarez,Code_Shobe) " &
                   "VALUES (@Code_F,@Date_F,@Code_AP,@Code_H,@Code_SF,@Code_Pr,@Code_Hz,@Takhfif_F,@Sharh_F,@SN_F,@Name_F,@Tavasot,@Tel,@Code_User,@BGN,@Noe_F,@Level_U,@ID_Sys,@Price_Kol,@Code_F_B,@IS_MAL,@Price_Mal,@Price_Avarez,@Code_Shobe)"
        Else
            S_HF = "Update A_Faktor Set Code_F=@Code_F,Date_F=@Date_F,Code_AP=@Code_AP,Code_H=@Code_H,Code_SF=@Code_SF,Code_Pr=@Code_Pr,Code_Hz=@Code_Hz,Takhfif_F=@Takhfif_F,Sharh_F=@Sharh_F,SN_F=@SN_F," &
                   "Name_F=@Name_F,Tavasot=@Tavasot,Tel=@Tel,Code_User=@Code_User,BGN=@BGN,Noe_F=@Noe_F,Level_U=IsNull(@Level_U,Level_U),ID_Sys=@ID_Sys,Price_Kol=@Price_Kol,Code_F_B=@Code_F_B,IS_MAL=@IS_MAL," &
                   "Price_Mal=@Price_Mal,Price_Avarez=@Price_Avarez,Code_Shobe=@Code_Shobe Where Code_F = @Code_Old"
        End If
        Dim P As New Databank.ESH_ParametrCollection
        P.Add("@Code_F", SqlDbType.BigInt, Code_F)
        P.Add("@Code_Old", SqlDbType.BigInt, TableCode)
        P.Add("@Date_F", SqlDbType.VarChar, Z_Date1.Text)
        P.Add("@Code_AP", SqlDbType.Int, IIf(IS_Person, Z_Person.z_ID, Nothing), True)
        P.Add("@Code_H", SqlDbType.VarChar, Code_H & "")
        P.Add("@Code_SF", SqlDbType.Int, Code_SF, True)
        P.Add("@Code_Pr", SqlDbType.SmallInt, Z_S_Project.z_ID, True)
        P.Add("@Code_Hz", SqlDbType.SmallInt, Z_S_Hazine.z_ID, True)
        P.Add("@Takhfif_F", SqlDbType.Money, Price_Takhfif.z_Price)
        P.Add("@Sharh_F", SqlDbType.VarChar, txtSharh.Text)
        P.Add("@SN_F", SqlDbType.VarChar, txtSN.Text)
        P.Add("@Name_F", SqlDbType.VarChar, TxtName.Text)
        P.Add("@Tavasot", SqlDbType.VarChar, txtTavasot.Text)
        P.Add("@Tel", SqlDbType.VarChar, txtTel.Text)
        P.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
        P.Add("@BGN", SqlDbType.TinyInt, Math.Max(cmbBGN.SelectedIndex, 0))
        P.Add("@Noe_F", SqlDbType.TinyInt, CInt(Noe_Faktor))
        P.Add("@Level_U", SqlDbType.TinyInt, IIf(cmbUser.SelectedIndex < 0, Nothing, ESH_User.z_User.Level_User + cmbUser.SelectedIndex))
        P.Add("@ID_Sys", SqlDbType.SmallInt, ID_SYS)
        P.Add("@Price_Kol", SqlDbType.Money, Price_Kol)
        P.Add("@Code_F_B", SqlDbType.BigInt, Code_F_B, True)
        P.Add("@IS_MAL", SqlDbType.Bit, CHB_Mal.Checked)
        P.Add("@Price_Mal", SqlDbType.Money, Price_Mal_F)
        P.Add("@Price_Avarez", SqlDbType.Money, Price_Avarez)
        P.Add("@Code_Shobe", SqlDbType.Int, Z_SH_Shobe.z_ID, True)

        ' The old rows go first, then the header under its (maybe new) number, then the rows again.
        Dim S_DTLDL As String = "Delete From A_Faktor_DTL Where Code_F=" & TableCode & vbNewLine &
                                "Delete From A_Vizit Where Code_F=" & TableCode & vbNewLine &
                                "Delete From A_Hazine Where Code_F=" & TableCode
        Dim S_DTL As String = "INSERT INTO A_Faktor_DTL (Code_F,Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,Noe_FF,ID_FF_B,Fild1,Fild2) Select " & Code_F & ",Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M," & Noe_FF & ",ID_FF_B,Fild1,Fild2 From " & Name_TMP_Data & " Order By ID_FF" & vbNewLine &
                              "INSERT INTO A_Vizit (Code_F,Code_AV,Ravesh,Darsad,Noe,Vaset,chap) Select " & Code_F & ",Code_AV,Ravesh,Darsad,Noe,Vaset,Chap From " & Tmp_Vizit_Filde & " Order By ID_FAV" & vbNewLine &
                              "INSERT INTO A_Hazine (Code_F,Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe,Price_H) Select " & Code_F & ",Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe,Price_H From " & Tmp_Hazine_Filde & " Order By ID_FHZ"

        If E_Data.Begin_Transaction("FK" & ID_SYS_TMP) Then
            If E_Data.Sql_Command(Me, S_DTLDL, True) AndAlso E_Data.ExecuteNonquery(Me, S_HF, CommandType.Text, P.Params) AndAlso E_Data.Sql_Command(Me, S_DTL, True) Then
                If Noe_Faktor = Zen_Noe_Faktor.F_F_PishFaktor OrElse Mdl_A_Sanad(Me, Code_F) Then
                    E_Data.Commit_Transaction("FK" & ID_SYS_TMP)
                    TableCode = Code_F
                    Back_SMA = DialogResult.Yes
                    ' The heading is told of a posted invoice, as the treasury forms tell of theirs; its
                    ' balance counts this invoice on the side its voucher posts it.
                    If Noe_Faktor <> Zen_Noe_Faktor.F_F_PishFaktor Then Mdl_A_SMS(Me, Code_SF, Price_Kol, -Noe_FF * Price_Kol, Val(txtCode.Text), Z_Date1.Text, Me.Text, Code_F)
                    Return True
                End If
            End If
            E_Data.RollBack_Transaction(Me, "FK" & ID_SYS_TMP)
        End If
        Return False
    End Function
#End Region

#Region "Menu and print"
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click, TMI_RPT_Kartex.Click, TMI_RPT_Kartex2.Click, TMI_RPT_Kartex3.Click, TMI_RPT_Kartex4.Click
        Select Case sender.name
            Case TMI_New.Name : CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name : CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name : CmdSDelete_Click(CmdSDelete, e)
            Case Else
                ' The four kardexes in the order of Frm_A_G_Kardex's list: count, rial, sale amount, purchase and sale.
                Dim Noe_Report As Zen_Noe_Prv = Zen_Noe_Prv.zn_A_Kardex
                If sender.name = TMI_RPT_Kartex2.Name Then Noe_Report = Zen_Noe_Prv.zn_A_Kardex_Rialy
                If sender.name = TMI_RPT_Kartex3.Name Then Noe_Report = Zen_Noe_Prv.zn_A_Kardex_Forosh_Real
                If sender.name = TMI_RPT_Kartex4.Name Then Noe_Report = Zen_Noe_Prv.zn_A_Kardex_Forosh
                If DGW.RowCount > 0 Then Mdl_A_G_Kardex(Me, Noe_Report, Val(DGW.CurrentRow.Cells(2).Value), Val(DGW.CurrentRow.Cells(1).Value), Z_Date1.Text, "", 0, 0)
        End Select
    End Sub

    ''' <summary>Saves, then prints the saved invoice, then clears the form for the next one.</summary>
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        xSave_Print = False
        CmdSave_Click(sender, e)
        If xSave_Print Then
            Dim Code_V As Long = CLng(Val(txtCode.Text))
            MDL_A_Print_Faktor(Me, Noe_Faktor, CLng(CInt(Noe_Faktor) & Code_V), Me.Text, Price_Mandeh.z_Price, Nothing)
            Empty()
            CmdNew.Focus()
        End If
    End Sub
#End Region

End Class
