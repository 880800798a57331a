''' <summary>
''' Turns one services invoice (a KH_Khadamat row and its detail lines) into an accounting voucher,
''' and decides whether that invoice may still be changed. Mdl_KH_Sanad creates a temporary table
''' and fills it with one INSERT built from UNIONed SELECTs. These cover the customer total, the
''' service revenue per account, the cost lines, tax and levy, the discount, and the commission
''' fragments returned by Mdl_KH_Sanad_Vizitor. The filled table is then passed to
''' MDL_HS_Auto_Sanad. MDL_KH_IS_Ghati uses Mdl_KH_Faktor_Level, the invoice's BGM state and the
''' linked voucher to refuse edits. MDL_KH_Print_Faktor collects several named tables into one
''' DataSet for the invoice report.
''' </summary>
Module Mdls_Khadamat
    ''' <summary>
    ''' Returns False at the first failing step, so nothing is posted unless the table is created,
    ''' filled and handed on.
    ''' </summary>
    Public Function Mdl_KH_Sanad(ByVal Meform As System.Windows.Forms.Form, ByVal Code_KH As Int64) As Boolean
        Dim DT_TMP As New DataSet
        Dim Name_TMP_Table As String = Mdl_TMP_Name("KH_Sanad", True)
        ' The last column, ISBED, tags where each row came from: 1 is the customer, tax or
        ' discount row, 4 a service account, 2 and 3 cost lines, 5 commission, and 6
        ' intermediary-account rows.
        Dim CMD_Crete_Tamp As String = "CREATE TABLE  " & Name_TMP_Table & " (ID_SS bigint IDENTITY(1,1) NOT NULL, Code_H varchar(20) NOT NULL," &
        "	Code_SF int NULL," &
        "	Sharh varchar(130) COLLATE Arabic_CI_AS  NULL ," &
        "	Bed bigint NOT NULL ," &
        "	Bes bigint NOT NULL ," &
        "	Code_Pr smallint NULL," &
        "	Code_Hz smallint NULL, Code_FA Int Null , ID_SH Int Null , Code_KS Int Null ,Code_KH Int Not Null ,ID_A_RI int Null," &
        " BGN tinyint  NULL CONSTRAINT [DF_tmp_" & Name_TMP_Table & "]  DEFAULT ((1))," &
        "	ID_Sys smallint NOT NULL, RowNumber smallint NOT NULL,ISBED tinyint NULL) "
        ' Open_Data runs the CREATE statement here, and nothing is inserted if it fails.
        If E_Data.Open_Data(Meform, DT_TMP, CMD_Crete_Tamp) = False Then Return False
        Dim CMD_Insert As String = ""

        Dim DTLoad As New DataSet
        ' The invoice must exist, because every field below is read from Rows(0) of the "DB"
        ' table.
        If E_Data.Open_Data(Meform, DTLoad, "Select Price_Kol,Date_KH,Name_KH,Tavasot,SN_KH,Sharh_KH,Takhfif_KH,IS_Mal,Code_Shobe from KH_Khadamat Where Code_KH = " & Code_KH) = False Then Return False
        ' Net service total is quantity times (price minus line discount), computed in bigint. For
        ' example, 3 × (1000 − 100) gives 2700. It is used only as the base for percentage
        ' commissions.
        Dim Price_Sum = E_Data.Find_Data(Meform, "select convert(bigint,SUM(NUM_KH * (convert(bigint, Price-takhfif)))) From KH_Khadamat_DTL Where Code_KH =" & Code_KH)
        Dim Date_KH = DTLoad.Tables("DB").Rows(0).Item("Date_KH")
        Dim Name_KH = DTLoad.Tables("DB").Rows(0).Item("Name_KH")
        Dim Tavasot = DTLoad.Tables("DB").Rows(0).Item("Tavasot")
        Dim SN_KH = DTLoad.Tables("DB").Rows(0).Item("SN_KH")
        Dim Sharh_KH = DTLoad.Tables("DB").Rows(0).Item("Sharh_KH")
        Dim Takhfif_KH = DTLoad.Tables("DB").Rows(0).Item("Takhfif_KH")
        Dim IS_Mal As Boolean = DTLoad.Tables("DB").Rows(0).Item("IS_Mal")
        Dim Code_Shobe As Int64 = ESH_Public.Null_Load(DTLoad.Tables("DB").Rows(0).Item("Code_Shobe"))

        Dim Code_SF_MAL As Int64
        ' Find_Dual_Data returns the first column and writes the second into the ByRef argument,
        ' so each call yields an account and its heading code.
        Dim Code_H_MAL As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Mal,Code_SF_MAL From A_Setting", Code_SF_MAL)
        Dim Code_SF_Avarez As Int64
        Dim Code_H_Avarez As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Avarez,Code_SF_Avarez From A_Setting", Code_SF_Avarez)
        Dim Sharh_Sanad As String = E_Data.Find_Data(Meform, "Select Sharh_A_Faktor_KH From A_Setting")
        ' Placeholders are filled first and quotes are doubled last. That way, quotes coming from
        ' invoice fields are also escaped before the text is embedded in every SQL literal below.
        Sharh_Sanad = Replace(Sharh_Sanad, "@CODE@", Code_KH)
        Sharh_Sanad = Replace(Sharh_Sanad, "@DATE@", Date_KH)
        Sharh_Sanad = Replace(Sharh_Sanad, "@NAME@", Name_KH)
        Sharh_Sanad = Replace(Sharh_Sanad, "@VASET@", Tavasot)
        Sharh_Sanad = Replace(Sharh_Sanad, "@MATN@", Sharh_KH)
        Sharh_Sanad = Replace(Sharh_Sanad, "@SERIAL@", SN_KH)
        ' The trailing space separates the template from the Sharh_KH text that each SELECT
        ' appends.
        Sharh_Sanad += " "
        Sharh_Sanad = Replace(Sharh_Sanad, "'", "''")

        Dim Code_H_FHB As String = Nothing

        ' INSERT…SELECT matches columns by position, not by alias. The fifth value of every SELECT
        ' therefore lands in Bes and the sixth in Bed, whatever the aliases say. For example, "0
        ' AS Bed, Price_Kol AS Bes" stores Price_Kol as a debit.
        CMD_Insert = "INSERT INTO " & Name_TMP_Table & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bes, Bed ,Sharh ,Code_KH, BGN, ID_Sys, RowNumber,IsBed) "
        Dim Code_SF_FHB As Int64
        Code_H_FHB = E_Data.Find_Dual_Data(Meform, "Select Code_H_FT,Code_SF_FT From A_Setting", Code_SF_FHB)
        ' Customer row: the invoice total lands in Bed (debit), with ROWNUMBER 100.
        CMD_Insert += " SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 AS Bed, Price_Kol AS Bes,'" & Sharh_Sanad & "' + Sharh_KH, Code_KH ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM KH_Khadamat Where Code_KH = " & Code_KH
        ' Service lines are grouped by the account each service type maps to in KH_T_DTL, so two
        ' services sharing an account become one row. The HAVING clause drops groups whose net is
        ' zero or less. The amount lands in Bes (credit), and rows are numbered 1, 2, … by account
        ' code.
        CMD_Insert += " Union SELECT K.Code_H AS Code_H, K.Code_SF AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_KH * (convert(bigint, FF.Price - FF.takhfif))) AS Bed, 0 AS Bes, '" & Sharh_Sanad & "' + F.Sharh_KH AS Sharh, F.Code_KH,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY K.Code_H) as 'ROWNUMBER',4 FROM KH_Khadamat AS F INNER JOIN dbo.KH_Khadamat_DTL AS FF ON F.Code_KH = FF.Code_KH INNER JOIN KH_T_DTL AS K ON FF.Code_KHS = K.Code_KHS GROUP BY K.Code_H, K.Code_SF, F.Code_Pr, F.Code_Hz, F.Sharh_KH, F.Code_KH Having SUM(FF.Num_KH * (convert(bigint, FF.Price - FF.takhfif))) > 0 AND F.Code_KH = " & Code_KH
        ' Costs with Noe = 1: the absolute price lands in Bes, and row numbers step by 100.
        CMD_Insert += " Union SELECT TH.Code_H_Z AS Code_H, TH.Code_SF_Z AS Code_SF, F.Code_Pr, F.Code_Hz, abs(H.Price_H) AS Bed, 0 AS Bes,'" & Sharh_Sanad & "' + H.Name_FHZ, F.Code_KH ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 100 as 'ROWNUMBER',2 FROM KH_Khadamat AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_KH = H.Code_KH INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 1 And F.Code_KH = " & Code_KH
        ' Costs with Noe = 0: the absolute price lands in Bed, and row numbers step by 200.
        CMD_Insert += " Union SELECT TH.Code_H_Z AS Code_H, TH.Code_SF_Z AS Code_SF, F.Code_Pr, F.Code_Hz, 0 AS bed, abs(H.Price_H) AS Bes,'" & Sharh_Sanad & "' + H.Name_FHZ, F.Code_KH ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 200 as 'ROWNUMBER',3 FROM KH_Khadamat AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_KH = H.Code_KH INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 0 And F.Code_KH = " & Code_KH

        ' Tax and levy rows are added only for invoices flagged IS_Mal when a tax account is
        ' configured. Both amounts land in Bes.
        If IS_Mal = True And Code_H_MAL <> Nothing Then
            CMD_Insert += " Union SELECT '" & Replace(Code_H_MAL, "'", "''") & "', " & ESH_Public.Null_Save(Code_SF_MAL) & ",Code_Pr ,Code_Hz , Price_Mal AS Bed, 0 AS Bes,'" & Sharh_Sanad & "' + Sharh_KH, Code_KH ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM KH_Khadamat Where Code_KH = " & Code_KH
            CMD_Insert += " Union SELECT '" & Replace(Code_H_Avarez, "'", "''") & "', " & ESH_Public.Null_Save(Code_SF_Avarez) & ",Code_Pr ,Code_Hz , Price_Avarez AS Bed, 0 AS Bes,'" & Sharh_Sanad & "' + Sharh_KH, Code_KH ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM KH_Khadamat Where Code_KH = " & Code_KH
        End If

        ' The discount row is added only when there is a discount and a discount account is set.
        ' Takhfif_KH lands in Bed, and the description is prefixed with a fixed word.
        If Takhfif_KH > 0 And Code_H_FHB <> Nothing Then
            CMD_Insert += " Union SELECT '" & Replace(Code_H_FHB, "'", "''") & "'," & Code_SF_FHB & ",Code_Pr ,Code_Hz , 0 as Bed , Takhfif_KH AS Bes,'تخفيف " & Sharh_Sanad & "' + Sharh_KH, Code_KH ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM KH_Khadamat Where Code_KH = " & Code_KH
        End If

        ' If the commission query fails, the function returns Nothing, and the voucher is not
        ' posted.
        Dim Str_Vizitor As String = Mdl_KH_Sanad_Vizitor(Meform, Code_KH, Price_Sum, Sharh_Sanad)
        If Str_Vizitor Is Nothing Then Return False
        CMD_Insert += Str_Vizitor
        ' The whole UNION runs as one statement, so the temp table receives either all rows or
        ' none from this call.
        If E_Data.Sql_Command(Meform, CMD_Insert, True) = False Then Return False

        ' Posting, and removal of the temp table if any, happen inside MDL_HS_Auto_Sanad, keyed by
        ' Code_KH, the invoice date and the branch.
        Return MDL_HS_Auto_Sanad(Meform, Zen_Noe_Sanad.zKhadamat, Name_TMP_Table, "Code_KH", Code_KH, Date_KH, "سند خدمات", False, Code_Shobe)
    End Function
    ''' <summary>
    ''' Returns "" when the invoice has no commission entries and Nothing when the query fails.
    ''' Otherwise it returns SQL fragments, each starting with "Union Select", in the same column
    ''' order as the main INSERT.
    ''' </summary>
    Function Mdl_KH_Sanad_Vizitor(ByVal Meform As System.Windows.Forms.Form, ByVal Code_F As Int64, ByVal sum_Kala As Double, ByVal Sharh_Sanad As String) As String
        Dim DT_M As New DataSet
        Dim Str_Sql_Tmp As String = ""
        ' TV.* supplies the commission agent's own account (Code_H_S, Code_SF_S) and Name_AV.
        ' F.Code_H and Code_SF are the invoice's customer account.
        If E_Data.Open_Data(Meform, DT_M, "SELECT TV.*, V.Code_F, V.Ravesh, V.Darsad, V.Noe, V.Vaset,Price_Kol, F.Code_PR, F.Code_Hz,F.Code_H ,F.Code_SF FROM dbo.KH_Khadamat AS F INNER JOIN dbo.A_Vizit AS V ON F.Code_KH = V.Code_KH INNER JOIN dbo.A_T_Vizitor AS TV ON V.Code_AV = TV.Code_AV Where F.Code_KH =" & Code_F) = False Then Return Nothing
        Dim Code_H_VZ As String
        Dim Code_SF_Vz As Int64
        Code_H_VZ = E_Data.Find_Dual_Data(Meform, "Select Code_H_VZ,Code_SF_VZ From A_Setting", Code_SF_Vz)
        For i As Integer = 0 To DT_M.Tables("DB").Rows.Count - 1
            Dim Ravesh_VZ As Integer = DT_M.Tables("DB").Rows(i).Item("Ravesh")
            Dim Pr_VZ As Double = DT_M.Tables("DB").Rows(i).Item("Darsad")
            Dim Code_H_VZ_Price As String = ""
            Dim Price_VZ As Double = 0
            Dim AS_Bed_Price As String = ""
            ' Ravesh 0 takes Darsad as a fixed amount. Ravesh 1 takes it as a percentage of
            ' sum_Kala, rounded: Darsad 5 on 2700 gives 135. Ravesh 2, like any other value,
            ' leaves 0, so no rows are produced.
            Select Case Ravesh_VZ
                Case 0
                    Price_VZ = Pr_VZ
                Case 1
                    Price_VZ = Math.Round((Pr_VZ * sum_Kala) / 100)
                Case 2
                    Price_VZ = 0
            End Select
            ' Each string is a "Bes,Bed" pair. Code_H_VZ_Price goes to the agent's account and
            ' AS_Bed_Price to the commission account from A_Setting. For Noe 0 and 2 the agent is
            ' credited and the commission account debited. Noe 1 reverses this.
            Dim Noe_VZ = Val(DT_M.Tables("DB").Rows(i).Item("Noe"))
            If Noe_VZ = 0 Then
                Code_H_VZ_Price = Price_VZ & ",0"
                AS_Bed_Price = "0," & Price_VZ
            ElseIf Noe_VZ = 1 Then
                Code_H_VZ_Price = "0," & Price_VZ
                AS_Bed_Price = Price_VZ & ",0"
            ElseIf Noe_VZ = 2 Then
                Code_H_VZ_Price = Price_VZ & ",0"
                AS_Bed_Price = "0," & Price_VZ
            End If
            ' The two rows balance each other and share ROWNUMBER 400 + i.
            If Price_VZ > 0 Then
                Str_Sql_Tmp += "Union Select '" & Replace(DT_M.Tables("DB").Rows(i).Item("Code_H_S").ToString, "'", "''") & "' , " & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_SF_S")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_PR")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_HZ")) & "," & Code_H_VZ_Price & ",'" & Sharh_Sanad & Replace(DT_M.Tables("DB").Rows(i).Item("Name_AV").ToString, "'", "''") & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,5"
                Str_Sql_Tmp += "Union Select '" & Replace(Code_H_VZ, "'", "''") & "' , " & ESH_Public.Null_Save(Code_SF_Vz) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_PR")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_HZ")) & "," & AS_Bed_Price & ",'" & Sharh_Sanad & Replace(DT_M.Tables("DB").Rows(i).Item("Name_AV").ToString, "'", "''") & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,5"
            End If
            ' When Vaset is set, the full invoice total moves from the customer account to the
            ' agent's account. The agent row gets Price_Kol in Bed and the customer row gets it in
            ' Bes. This happens regardless of Ravesh.
            If DT_M.Tables("DB").Rows(i).Item("Vaset") = True Then
                Str_Sql_Tmp += "Union Select '" & Replace(DT_M.Tables("DB").Rows(i).Item("Code_H_S").ToString, "'", "''") & "' , " & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_SF_S")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_PR")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_HZ")) & ",0," & DT_M.Tables("DB").Rows(i).Item("Price_Kol") & ",'" & Sharh_Sanad & " حساب واسط " & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,6"
                Str_Sql_Tmp += "Union Select '" & Replace(DT_M.Tables("DB").Rows(i).Item("Code_H").ToString, "'", "''") & "' , " & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_SF")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_PR")) & "," & ESH_Public.Null_Save(DT_M.Tables("DB").Rows(i).Item("Code_HZ")) & "," & DT_M.Tables("DB").Rows(i).Item("Price_Kol") & ",0,'" & Sharh_Sanad & " حساب واسط " & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,6"
            End If
        Next
        Return Str_Sql_Tmp
    End Function
    ''' <summary>
    ''' Returns True when the invoice must not be edited or deleted. Otherwise it ends without a
    ''' Return and so yields False. The checks run in order: user level, then BGM ≥ 2, then the
    ''' linked voucher's permanent state and level.
    ''' </summary>
    Public Function MDL_KH_IS_Ghati(ByVal Meform As System.Windows.Forms.Form, ByVal cCode_KH As Int64) As Boolean
        If Mdl_KH_Faktor_Level(Meform, cCode_KH) = True Then Return True
        If E_Data.Find_Data(Meform, "Select BGM From KH_Khadamat Where Code_KH = " & cCode_KH) >= 2 Then
            E_Error.MDL_MsgBox("اين فاكتور ريالي شده است و قابل حذف و اصلاح نمي باشد", 1) : Return True
        End If
        ' The invoice counts as having a voucher only when the found code is positive.
        Dim Code_HS As Object = E_Data.Find_Data(Meform, "Select Code_S From HS_SSanad Where Code_KH = " & cCode_KH)
        If Code_HS > 0 Then
            ' A permanent voucher gets the message shown here. For the level check, any message is
            ' left to Mdl_Sanad_Level.
            If Mdl_Sanad_Daem(Meform, Code_HS, Zen_Noe_Sanad_BGN.zn_Hs_Ebtal, False, False) = True Then
                E_Error.MDL_MsgBox("سند حسابداري مرتبط به اين عملیات دائمي شده است و قابل حذف و اصلاح نمي باشد", 1) : Return True
            ElseIf Mdl_Sanad_Level(Meform, Code_HS) = True Then
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' An enum compared with Nothing means the value 0. So when cNoe is omitted or 0, the invoice's
    ''' stored Level_U is loaded. The invoice is locked when the user's level number is greater than
    ''' it.
    ''' </summary>
    Function Mdl_KH_Faktor_Level(ByVal Meform As System.Windows.Forms.Form, Optional ByRef cCode_KH As Int64 = 0, Optional ByVal cNoe As ESH.Public.User.ZS_User_Levle = Nothing) As Boolean
        If cNoe = Nothing Then cNoe = E_Data.Find_Data(Meform, "Select Level_U From KH_Khadamat Where Code_KH =" & cCode_KH)
        If ESH_User.z_User.Level_User > cNoe Then E_Error.MDL_MsgBox("اين فاكتور طبقه بندي شده است و توسط شما قابل تغيير نمي باشد") : Return True
    End Function
    ''' <summary>
    ''' Each Open_Data adds a table, named by its last argument, to DT_F, and the column aliases
    ''' become report captions. Only a failure of the first load stops the method. The Nothing
    ''' returned then converts to False.
    ''' </summary>
    Public Function MDL_KH_Print_Faktor(ByVal Meform As Form, ByVal Code_KH As Int64) As Boolean
        Dim DT_F As New DataSet
        Dim Name_Hazf_Rep As String = ""
        If E_Data.Open_Data(Meform, DT_F, "Select Code_KH as [شماره فاكتور], Date_KH as [تاريخ فاكتور],SN_KH as [سريال],Code_H as [كد حساب],Code_SF as [كد سرفصل],Code_Pr as [كد پروژه], Code_Hz as [مركز هزينه],Sharh_KH as [شرح],Name_KH as [نام],Tavasot as [توسط],Tel as [تلفن],Takhfif_KH as [تخفيف],Price_Kol as [مبلغ قابل پرداخت]  From KH_Khadamat Where Code_KH =" & Code_KH, Nothing, "فاكتور") = False Then Return Nothing
        Name_Hazf_Rep = "HS_KH_F"
        E_Data.Open_Data(Meform, DT_F, "Select ID_KH as [شماره ثبت],Code_KH as [كد فاكتور],Code_KHS as [كد خدمات], Sharh as [شرح خدمات],Num_KH as [تعداد],Price as [مبلغ],Takhfif as [تخفیف جزء] From KH_Khadamat_DTL Where Code_KH = " & Code_KH, , "اقلام فاكتور")
        ' The service-type and unit tables are loaded in full, not filtered by invoice.
        E_Data.Open_Data(Meform, DT_F, "Select Code_KHS as [كد خدمات],Name_KHS as [نام خدمات],Code_VH as [كد واحد], Code_H as [كد حساب], Code_SF as [سرفصل] From KH_T_DTL ", , "خدمات")
        E_Data.Open_Data(Meform, DT_F, "Select A_Hazine.Code_AHZ as [كد],Name_AHZ as [عنوان هزينه],Name_FHZ as [شرح هزينه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Price_H as [مبلغ] From A_Hazine Inner Join A_T_Hazine ON A_Hazine.Code_AHZ = A_T_Hazine.Code_AHZ Where Code_KH = " & Code_KH, , "هزينه ها")
        ' Only commission entries with a nonzero chap flag are printed.
        E_Data.Open_Data(Meform, DT_F, "Select A_Vizit.Code_AV as [كد],Name_AV as [نام واسطه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Vaset as [به حساب واسط] From A_Vizit Inner Join A_T_Vizitor ON A_Vizit.Code_AV = A_T_Vizitor.Code_AV Where isnull(chap,0) <> 0 AND Code_KH = " & Code_KH, , "واسطه ها")
        E_Data.Open_Data(Meform, DT_F, "Select Code_VH as [كد واحد],Name_VH as [واحد شمارش]  from A_Vahed", , "واحد شمارش")
        ' HS_KH_F names the report layout that these tables feed.
        Return Mdl_Reprot_Load(Meform, DT_F, Name_Hazf_Rep, "فاكتور خدمات", True, True, True, True, "", 0, "-1")
    End Function
End Module
