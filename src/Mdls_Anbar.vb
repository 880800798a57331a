Imports Stimulsoft.Report
''' <summary>
''' Shared warehouse state lives here, with the routines that open faktor forms and build accounting
''' work tables to post through MDL_HS_Auto_Sanad. They also check stock, credit limits and edit
''' locks, and print and report. The public fields below are read and written across calls, so the
''' order of calls matters where noted.
''' </summary>
Module Mdls_Anbar
    ''' <summary>
    ''' Compared at run time as an extra Case value in MDL_A_Edit_Faktor, so a Noe_Faktor equal to
    ''' its current value takes the Frm_A_Faktor branch.
    ''' </summary>
    Public A_Code_FF As Long
    Public A_R_Anbar As Long
    ''' <summary>
    ''' Set by MDL_A_Edit_Faktor to its cIs_Editble argument before a form opens; the earlier value
    ''' is put back only on the path that opens no form.
    ''' </summary>
    Public A_Is_Editble As Boolean
    ''' <summary>
    ''' Values are stored in A_Faktor.Noe_F and, through Mdl_AN_Max_Faktor, form the first two
    ''' characters of Code_F. Other routines compare Noe_F with the literal numbers 21, 22, 51 and
    ''' 52, so renumbering a member breaks those queries.
    ''' </summary>
    Public Enum Zen_Noe_Faktor
        F_Kharid = 11
        F_K_Barghasht = 12
        F_F_PishFaktor = 20
        F_Forosh = 21
        F_F_Barghasht = 22
        F_T_Tolid = 30
        F_T_Tolid_Riz = 31
        F_T_Tabdil = 40

        ''' <summary>
        ''' Rows with 51 or 52 anywhere in A_Mojody_List make MDL_A_Rialy_PR return before building
        ''' its tables.
        ''' </summary>
        H_Forosh = 51
        H_Kharid = 52
    End Enum

    Public Enum A_Noe_Price
        Price_0 = 0
        Price_Kala = 1
        Price_Kharid = 2
        Price_Forosh = 3
        Price_AVG = 4
    End Enum

    ''' <summary>
    ''' Refreshed by MDL_A_FSetting from A_Setting.Is_Mojody. When True, Mdl_A_Mojodi asks the user
    ''' instead of refusing a save that would leave stock short, and can skip the stock query
    ''' entirely.
    ''' </summary>
    Public IS_A_Mojody_Manfi As Boolean
    Public A_Price_Forosh As A_Noe_Price
    ''' <summary>
    ''' Used as the column captions of Fild1 and Fild2 in the printed item table, so the report must
    ''' look those fields up under the same text.
    ''' </summary>
    Public A_Fild_1 As String = "فیلد 1"
    Public A_Fild_2 As String = "فیلد 2"

#Region "4 Mdl Faktor"
    ''' <summary>
    '''  حذف یا اصلاح یک فاکتور
    ''' </summary>
    Public Function MDL_A_Edit_Faktor(ByVal Meform As Windows.Forms.Form, ByVal Code_F As Long, Optional ByVal Noe_Faktor As Zen_Noe_Faktor = Zen_Noe_Faktor.F_Kharid, Optional ByVal cIs_Editble As Boolean = True, Optional ByVal Code_F_B As Long = 0, Optional ByVal Code_K2F As Long = 0) As Windows.Forms.DialogResult
        ' Refreshes IS_A_Mojody_Manfi before any form opens, so a form that checks stock sees the
        ' current setting.
        Call MDL_A_FSetting()
        ' The old flag is kept for the Case Else path only; every branch that opens a form returns
        ' with A_Is_Editble still set to cIs_Editble.
        Dim IS_Editable As Boolean = A_Is_Editble
        A_Is_Editble = cIs_Editble

        ' Each branch returns MDL_Form_Load's result. Case Else falls out of the function, which
        ' then returns the default DialogResult.None (0).
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_F_PishFaktor
                Return MDL_Form_Load(Meform, New Frm_A_Faktor(), Code_F, CInt(Noe_Faktor), False)
            ' Purchase, sale, both return types and the A_Code_FF value share Frm_A_Faktor.
            ' Code_K2F goes to the constructor, and Code_F_B is set on the form before it loads.
            Case Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.F_F_Barghasht, Mdls_Anbar.A_Code_FF, Zen_Noe_Faktor.F_K_Barghasht
                ' F_Kharid is also the default argument, so for an existing Code_F the real type
                ' is read from A_Faktor.Noe_F. A caller opening a stored sale without naming its
                ' type therefore gets type 21, not 11.
                If Code_F <> 0 And Noe_Faktor = Zen_Noe_Faktor.F_Kharid Then _
                    Noe_Faktor = CInt(E_Data.Find_Data(Meform, "Select Noe_F From A_Faktor Where Code_F = " & Code_F))
                Dim f As New Frm_A_Faktor(Code_K2F)
                f.Code_F_B = Code_F_B
                Return MDL_Form_Load(Meform, f, Code_F, CInt(Noe_Faktor), False)
            Case Zen_Noe_Faktor.F_T_Tabdil
                ' Transfer and production forms receive their type as the literal numbers 40, 30
                ' and 31, which equal the enum values.
                Return MDL_Form_Load(Meform, New Frm_A_Tabdil, Code_F, 40, False)
            Case Zen_Noe_Faktor.F_T_Tolid
                Return MDL_Form_Load(Meform, New Frm_A_Tolid, Code_F, 30, False)
            Case Zen_Noe_Faktor.F_T_Tolid_Riz
                Return MDL_Form_Load(Meform, New Frm_A_Tolid, Code_F, 31, False)
            Case Zen_Noe_Faktor.H_Kharid
                ' Opening a type 52 or 51 document first asks ESH_User.Mdl_User_FormS for the
                ' matching permission key; a refusal returns None without creating the form.
                If ESH_User.Mdl_User_FormS(Z_SH.Ze_Noe_Main.zn_A_H_Kharid.ToString) = False Then Return Windows.Forms.DialogResult.None
                Return MDL_Form_Load(Meform, New Frm_A_Havale, Code_F, CInt(Noe_Faktor), False)
            Case Zen_Noe_Faktor.H_Forosh
                If ESH_User.Mdl_User_FormS(Z_SH.Ze_Noe_Main.zn_A_H_Forosh.ToString) = False Then Return Windows.Forms.DialogResult.None
                Return MDL_Form_Load(Meform, New Frm_A_Havale, Code_F, CInt(Noe_Faktor), False)
            Case Else
                ' Reached only for a number outside the listed enum values that also differs from
                ' A_Code_FF; the saved flag is restored and the result is None.
                A_Is_Editble = IS_Editable
        End Select

    End Function

    ''' <summary>
    '''  انتخاب یک کالا از لیست کالاهای یک فاکتور
    ''' </summary>
    Public Function MDL_A_Kala_Select(ByVal Meform As Windows.Forms.Form, ByVal Code_An As Long, Optional ByVal is_Select As Boolean = True, Optional ByVal Code_F As Long = 0, Optional ByVal Date_F As String = "", Optional ByVal cNoeFaktor As Zen_Noe_Faktor = 0, Optional ByVal cCode_F_B As Long = 0) As Long
        ' Code_Select is a shared field read after the dialog closes. Clearing it first keeps a
        ' value left by an earlier selection from being returned.
        Code_Select = 0
        Dim F As New Frm_A_Kala(cNoeFaktor, Code_An, Code_F, Date_F, cCode_F_B)
        ' The third argument is 1 in select mode and 0 otherwise, with Code_An fourth. Only a Yes
        ' result copies Code_Select out and resets it; any other result returns 0.
        If MDL_Form_Load(Meform, F, IIf(is_Select, 1, 0), Code_An) = Windows.Forms.DialogResult.Yes Then
            MDL_A_Kala_Select = Code_Select
            Code_Select = 0
        End If
    End Function

    ''' <summary>
    '''  انتخاب یا صدور فاکتور فروش یا فاکتور خرید جدید
    ''' </summary>
    Public Function MDL_A_Faktor(ByVal MeForm As Windows.Forms.Form, ByVal cNoe_Form As Zen_Noe_Faktor, Optional ByVal Main_IS_Select As Boolean = False) As Windows.Forms.DialogResult
        ' Late-bound as Object, so ShowDialog is resolved at run time; the chosen code is read
        ' from the shared MSH_Code once the dialog closes.
        Dim Frm_MSH As Object = New Frm_A_MSH(cNoe_Form, Main_IS_Select)
        ' Cleared before showing so a stale code is not returned if the dialog leaves it unset.
        MSH_Code = Nothing
        ' Only OK returns the stored code, converted through ID to the declared DialogResult type,
        ' and clears MSH_Code again. Any other result returns None (0).
        If Frm_MSH.ShowDialog(MeForm) = Windows.Forms.DialogResult.OK Then
            Dim ID As VariantType
            ID = MSH_Code
            MSH_Code = Nothing
            Return ID
        End If
    End Function

#End Region

#Region "Vaze Sanad"
    ''' <summary>
    '''  ثبت سند همه فاکتورهای فروش
    ''' </summary>
    Public Sub MDL_A_Sanad_ALL(ByVal Meform As Windows.Forms.Form)
        ' Two confirmations guard the batch: the first comes before querying, the second shows how
        ' many faktors with Noe_F 21 were found.
        If E_Error.MDL_MsgBox("مایل به محاسبه مجدد قیمت همه فاکتورهای فروش هستید؟", 5, "", 0) = MsgBoxResult.Yes Then
            ' Val of the enum gives 21; ordering by Code_F posts the faktors in code order.
            Dim Strsql As String = String.Format("Select Code_F From A_Faktor F Where Noe_F ={0} Order BY Code_F", Val(Zen_Noe_Faktor.F_Forosh))
            Dim D_Data As New DataTable
            E_Data.Open_Data(Meform, D_Data, Strsql, True)
            If E_Error.MDL_MsgBox(String.Format("مایل به محاسبه مجدد قیمت تعداد {0} فاکتور هستید؟", D_Data.Rows.Count), 5, "", 0) = MsgBoxResult.Yes Then
                For i As Integer = 0 To D_Data.Rows.Count - 1
                    ' Each faktor is posted with IS_Not_Form True and its Boolean result is not
                    ' checked. One failure does not stop the loop, and the final message appears
                    ' either way.
                    Call Mdl_A_Sanad(Meform, D_Data.Rows(i)(0), True)
                Next
                E_Error.MDL_MsgBox("محاسبه انجام شد", 0, "", 0)
            End If

        End If
    End Sub

    ''' <summary>
    '''  ثبت سند حسابداری یک فاکتور
    ''' </summary>
    Public Function Mdl_A_Sanad(ByVal Meform As Windows.Forms.Form, ByVal Code_F As Long, Optional ByVal IS_Not_Form As Boolean = False) As Boolean
        ' Builds one accounting document for a faktor. Rows are collected in a uniquely named work
        ' table and balanced to within one unit. They are then handed to MDL_HS_Auto_Sanad, and
        ' the table is dropped. Every early exit returns False.
        Dim D_Data As New DataSet
        ' The same generated name is embedded in the default-constraint name, keeping that name as
        ' distinct as the table's.
        Dim nTMP As String = Mdl_TMP_Name("A_F_Sanad", True)
        ' Every insert below fills RowNumber and ISBED and sets BGN explicitly; ID_SH, Code_KS and
        ' Code_KH are never supplied here and stay NULL. ID_SS records insertion order.
        Dim Strsql As String = "CREATE TABLE  " & nTMP & " (ID_SS bigint IDENTITY(1,1) NOT NULL, Code_H varchar(20) NOT NULL," & _
                    vbTab & "Code_SF bigInt NULL," & _
                    vbTab & "Sharh varchar(200) COLLATE Arabic_CI_AS  NULL ," & _
                    vbTab & "Bed bigint NOT NULL ," & _
                    vbTab & "Bes bigint NOT NULL ," & _
                    vbTab & "Code_Pr smallint NULL," & _
                    vbTab & "Code_Hz smallint NULL, Code_FA bigInt Not Null , ID_SH bigInt Null , Code_KS bigInt Null ,Code_KH bigInt Null ,ID_A_RI bigInt Null, " & _
                    "BGN tinyint  NULL CONSTRAINT [DF_tmp_" & nTMP & "]  DEFAULT ((1))," & _
                    vbTab & "ID_Sys smallint NOT NULL, RowNumber smallint NOT NULL,ISBED tinyint NULL) "
        ' Open_Data runs the CREATE; if it fails, nothing else is read.
        If E_Data.Open_Data(Meform, D_Data, Strsql) = False Then Exit Function
        Dim ST_Sharh_H As String = ""
        Dim ST_Sql As String = ""
        Dim D_Faktor As New DataSet
        ' Item total before faktor-level adjustments: each line's quantity times (Price minus
        ' Takhfif), computed in bigint. It feeds the percentage commissions in
        ' Mdl_A_Sanad_Vizitor. Example: 3 × (1000 − 100) + 2 × 500 = 3700.
        Dim Price_Kala As Object = E_Data.Find_Data(Meform, "select convert(bigint,SUM(NUM_F * (convert(bigint, Price) - convert(bigint, Takhfif)))) From A_Faktor_DTL Where Code_F =" & Code_F)
        If E_Data.Open_Data(Meform, D_Faktor, "Select Price_Kol,Date_F,Noe_F,Name_F,Tavasot,SN_F,Sharh_F,Takhfif_F,IS_Mal from A_Faktor Where Code_F = " & Code_F) = False Then Exit Function
        ' Exactly one header row is assumed; Rows(0) throws if Code_F does not exist in A_Faktor.
        Dim Date_F As String = D_Faktor.Tables("DB").Rows(0)("Date_F")
        Dim Noe_Faktor As Zen_Noe_Faktor = D_Faktor.Tables("DB").Rows(0)("Noe_F")
        Dim Name_F As Object = D_Faktor.Tables("DB").Rows(0)("Name_F")
        Dim Tavasot As Object = D_Faktor.Tables("DB").Rows(0)("Tavasot")
        Dim SN_F As Object = D_Faktor.Tables("DB").Rows(0)("SN_F")
        Dim Sharh_F As Object = D_Faktor.Tables("DB").Rows(0)("Sharh_F")
        Dim Takhfif_F As Object = D_Faktor.Tables("DB").Rows(0)("Takhfif_F")
        Dim IS_Mal As Boolean = D_Faktor.Tables("DB").Rows(0)("IS_Mal")
        Dim Code_SF_Mal As Long
        ' Find_Dual_Data returns the first column and writes the second into its ByRef argument,
        ' so these calls fill Code_SF_Mal and Code_SF_Avarez.
        Dim Code_H_Mal As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Mal,Code_SF_MAL From A_Setting", Code_SF_Mal)
        Dim Code_SF_Avarez As Long
        Dim Code_H_Avarez As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Avarez,Code_SF_Avarez From A_Setting", Code_SF_Avarez)
        Dim Onvan_A_Faktor As String = Nothing
        ' Noe_Sanad_Faktor picks the layout. 0 gives grouped rows per account with one header
        ' description, and 1 gives one row per item line with a per-line description. The template
        ' column is named from the numeric type, e.g. Sharh_A_Faktor_21 for type 21.
        Dim Noe_Sanad_Faktor As Integer = Val(E_Data.Find_Dual_Data(Meform, "Select Noe_Sanad_Faktor,Sharh_A_Faktor_" & Noe_Faktor & " From A_Setting", Onvan_A_Faktor))
        ' The raw template is kept before substitution because mode 1 turns it into a SQL
        ' expression below.
        Dim Str_Sub_Sharh As String = Onvan_A_Faktor
        ' Mid drops the first two characters of Code_F, the type prefix, so faktor 21057 shows as
        ' 057.
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@CODE@", Mid(Code_F, 3))
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@DATE@", Date_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@NAME@", Name_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@VASET@", Tavasot)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@MATN@", Sharh_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@SERIAL@", SN_F)

        ' Item-level placeholders have no single value at header level, so they are blanked in the
        ' header text.
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@NUM_F@", "")
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@VAHED@", "")
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@NAME_K@", "")
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@PRICE_K@", "")
        ' The trailing space separates suffixes appended later, such as H.Name_FHZ. Doubling
        ' quotes on the next line lets the text sit inside the single-quoted SQL literals used
        ' below.
        Onvan_A_Faktor = Onvan_A_Faktor & " "
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "'", "''")
        If Noe_Sanad_Faktor = 1 Then
            ' Mode 1 wraps the template in quotes and swaps each placeholder for a closing quote,
            ' + column + and an opening quote. Example: 'No @CODE@ @NAME_K@' becomes 'No '+
            ' Substring(ltrim(F.Code_F), 3,50) + ' '+ Name_K +'' and is evaluated per row.
            Str_Sub_Sharh = "'" & Replace(Str_Sub_Sharh, "'", "''") & "'"
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@CODE@", "'+ Substring(ltrim(F.Code_F), 3,50) + '")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@DATE@", "'+ Date_F +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@NAME@", "'+ Name_F +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@VASET@", "'+ Tavasot +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@MATN@", "'+ Sharh_F +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@SERIAL@", "'+ SN_F +'")

            ' Quantity and price are turned into text so the + stays string concatenation; Name_VH
            ' relies on the A_Vahed join that only the mode 1 queries include.
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@NUM_F@", "'+ LTrim(cast(NUM_F as bigint)) +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@VAHED@", "'+ Name_VH +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@NAME_K@", "'+ Name_K +'")
            Str_Sub_Sharh = Replace(Str_Sub_Sharh, "@PRICE_K@", "'+ LTrim(convert(bigint, FF.Price)) +'")

        End If

        ' Filled per type with the discount account from A_Setting: KT columns for types 11 and
        ' 22, FT columns for 12 and 21. Any other type leaves it Nothing, which skips the discount
        ' row later.
        Dim Code_H_Avarez_KT As String = Nothing
        Dim Code_SF_Avarez_KT As Long
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid
                ' The INSERT column list places values by position, not by the SELECT aliases.
                ' Types 11 and 22 list Bed before Bes, so amounts aliased Bed land in Bed. Types
                ' 12 and 21 list Bes first, which flips every row appended to this statement,
                ' including the shared and commission parts below.
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_KT,Code_SF_KT From A_Setting", Code_SF_Avarez_KT)
                Select Case Noe_Sanad_Faktor
                    Case 0
                        ' Mode 0 gives one row per account group from A_T_Hesab (Code_H_MJ here),
                        ' summing item amounts; HAVING limits it to this faktor after grouping.
                        ' ISBED 4 marks item rows.
                        ST_Sql = ST_Sql & " SELECT H.Code_H_MJ AS Code_H, H.Code_SF_MJ AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                        "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT GROUP BY H.Code_H_MJ, H.Code_SF_MJ, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT Having F.Code_F = " & Code_F
                    Case 1
                        ' Mode 1 gives one row per item line with no grouping, and Str_Sub_Sharh
                        ' is evaluated per row. The inner join to A_Vahed drops item lines whose
                        ' Code_VH has no match.
                        ST_Sql = ST_Sql & " SELECT H.Code_H_MJ AS Code_H, H.Code_SF_MJ AS Code_SF, F.Code_Pr, F.Code_Hz, FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif)) AS Bed, 0 AS Bes, " & _
                                        Str_Sub_Sharh & " AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH Where F.Code_F = " & Code_F
                End Select
            ' Same shape as the purchase branch but with Code_H_BK accounts and the Bes-first
            ' column list.
            Case Zen_Noe_Faktor.F_K_Barghasht
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bes, Bed ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_FT,Code_SF_FT From A_Setting", Code_SF_Avarez_KT)
                Select Case Noe_Sanad_Faktor
                    Case 0
                        ST_Sql = ST_Sql & " SELECT H.Code_H_BK AS Code_H, H.Code_SF_BK AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                        "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT GROUP BY H.Code_H_BK, H.Code_SF_BK, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT Having F.Code_F = " & Code_F
                    Case 1
                        ST_Sql = ST_Sql & " SELECT H.Code_H_BK AS Code_H, H.Code_SF_BK AS Code_SF, F.Code_Pr, F.Code_Hz, FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif)) AS Bed, 0 AS Bes, " & _
                                        Str_Sub_Sharh & " AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH Where F.Code_F = " & Code_F
                End Select
            ' Code_H_F accounts with the Bes-first column list.
            Case Zen_Noe_Faktor.F_Forosh
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bes, Bed ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_FT,Code_SF_FT From A_Setting", Code_SF_Avarez_KT)
                Select Case Noe_Sanad_Faktor
                    Case 0
                        ST_Sql = ST_Sql & " SELECT H.Code_H_F AS Code_H, H.Code_SF_F AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                        "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT GROUP BY H.Code_H_F, H.Code_SF_F, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT Having F.Code_F = " & Code_F
                    Case 1
                        ST_Sql = ST_Sql & " SELECT H.Code_H_F AS Code_H, H.Code_SF_F AS Code_SF, F.Code_Pr, F.Code_Hz, FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif)) AS Bed, 0 AS Bes, " & _
                                        Str_Sub_Sharh & " AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH Where F.Code_F = " & Code_F
                End Select
            ' Code_H_BF accounts with the same Bed-first column order as purchases.
            Case Zen_Noe_Faktor.F_F_Barghasht
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_KT,Code_SF_KT From A_Setting", Code_SF_Avarez_KT)
                Select Case Noe_Sanad_Faktor
                    Case 0
                        ST_Sql = ST_Sql & " SELECT H.Code_H_BF AS Code_H, H.Code_SF_BF AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                        "'" & Onvan_A_Faktor & "'  AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                        "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT GROUP BY H.Code_H_BF, H.Code_SF_BF, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT Having F.Code_F = " & Code_F
                    Case 1
                        ST_Sql = ST_Sql & " SELECT H.Code_H_BF AS Code_H, H.Code_SF_BF AS Code_SF, F.Code_Pr, F.Code_Hz, FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif)) AS Bed, 0 AS Bes, " & _
                                        Str_Sub_Sharh & "  AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                   "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH Where F.Code_F = " & Code_F
                End Select
        End Select
        Select Case Noe_Sanad_Faktor
            Case 0
                ' Counter side on the faktor's own Code_H. Mode 0 posts the header Price_Kol in
                ' one row. Its plain Union also drops rows that repeat exactly between this part
                ' and the one before it.
                ST_Sql = ST_Sql & " Union SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 AS Bed, Price_Kol AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            Case 1
                ' Mode 1 posts each item amount as its own counter row, so header-level amounts
                ' such as tax and discount get their own counter rows further down.
                ST_Sql = ST_Sql & " Union ALL Select Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 As Bed, FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif)) As Bes," & Str_Sub_Sharh & "  , F.Code_F ,1, " & ID_SYS & ", 100 As ROWNUMBER,1 FROM dbo.A_Faktor As F INNER JOIN dbo.A_Faktor_DTL As FF On F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala As K On FF.Code_K = K.Code_K INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH  Where F.Code_F = " & Code_F
        End Select
        ' Costs with Noe 1 go to the first amount position and those with Noe 0 to the second,
        ' both as absolute values. Row numbers are spaced by 100 and 200 to sort apart from item
        ' rows, and ISBED 2 and 3 tag them.
        ST_Sql = ST_Sql & " Union ALL Select TH.Code_H_Z As Code_H, TH.Code_SF_Z As Code_SF, F.Code_Pr, F.Code_Hz, abs(H.Price_H) As Bed, 0 As Bes,'" & Onvan_A_Faktor & "' + H.Name_FHZ, F.Code_F ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 100 as 'ROWNUMBER',2 FROM dbo.A_Faktor AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_F = H.Code_F INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 1 And F.Code_F = " & Code_F
        ST_Sql = ST_Sql & " Union ALL SELECT TH.Code_H_Z AS Code_H, TH.Code_SF_Z AS Code_SF, F.Code_Pr, F.Code_Hz, 0 AS bed, abs(H.Price_H) AS Bes,'" & Onvan_A_Faktor & "' + H.Name_FHZ, F.Code_F ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 200 as 'ROWNUMBER',3 FROM dbo.A_Faktor AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_F = H.Code_F INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 0 And F.Code_F = " & Code_F
        ' Tax rows need IS_Mal on the faktor and a configured tax account; comparing a String with
        ' Nothing also treats an empty code as not configured.
        If IS_Mal = True And Code_H_Mal <> Nothing Then
            ST_Sql = ST_Sql & " Union ALL SELECT '" & Code_H_Mal & "', " & ESH_Public.Null_Save(Code_SF_Mal) & ",Code_Pr ,Code_Hz , Price_Mal AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            ST_Sql = ST_Sql & " Union ALL SELECT '" & Code_H_Avarez & "', " & ESH_Public.Null_Save(Code_SF_Avarez) & ",Code_Pr ,Code_Hz , Price_Avarez AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            Select Case Noe_Sanad_Faktor
                Case 1
                    ' In mode 1 the two tax amounts are balanced against the faktor's own account.
                    ' Position decides the column, so Price_Avarez lands in the second amount
                    ' position despite the repeated alias.
                    ST_Sql = ST_Sql & " Union ALL SELECT Code_H, Code_SF,Code_Pr ,Code_Hz ,0 as Bed, Price_Mal    AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
                    ST_Sql = ST_Sql & " Union ALL SELECT Code_H, Code_SF,Code_Pr ,Code_Hz ,0 as Bes, Price_Avarez AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            End Select
        End If
        ' Takhfif_F is a late-bound Object compared numerically with 0; the row's description
        ' prefixes the faktor text with a fixed word.
        If Takhfif_F > 0 And Code_H_Avarez_KT <> Nothing Then
            ST_Sql = ST_Sql & " Union ALL SELECT '" & Code_H_Avarez_KT & "'," & Code_SF_Avarez_KT & ",Code_Pr ,Code_Hz , 0 as Bed , Takhfif_F AS Bes,'" & "تخفيف " & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            Select Case Noe_Sanad_Faktor
                Case 1
                    ' Mode 1 adds the matching discount row on the faktor's own account, in the
                    ' first amount position.
                    ST_Sql = ST_Sql & " Union ALL SELECT Code_H,Code_SF,Code_Pr ,Code_Hz , Takhfif_F AS Bed,0 as Bes ,'" & "تخفيف " & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            End Select
        End If
        ' Returns Nothing only when its query fails, which aborts here. With no commission rows it
        ' returns an empty string, and nothing is appended.
        Dim Str_Vizitor As String = Mdl_A_Sanad_Vizitor(Meform, Code_F, Price_Kala, Onvan_A_Faktor)
        If Str_Vizitor Is Nothing Then Exit Function
        ST_Sql = ST_Sql & Str_Vizitor
        ' The whole INSERT with all its SELECT and UNION parts runs as one command; a failure
        ' returns False.
        If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
        ' A gap of exactly one unit, e.g. Bed 1,000,001 against Bes 1,000,000, gets a one-unit row
        ' on the faktor's account with RowNumber 200. Larger gaps pass unchanged to
        ' MDL_HS_Auto_Sanad.
        Select Case CLng(E_Data.Find_Data(Meform, "Select Sum(Bed)-Sum(Bes) From " & nTMP))
            Case -1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                ' This INSERT lists Bed before Bes for every type, so a difference of −1 always
                ' adds 1 to Bed and +1 always adds 1 to Bes.
                ST_Sql = ST_Sql & " SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 1 AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' + Sharh_F, Code_F ,1, " & ID_SYS & ", 200 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F

                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Return False
            Case 0
            Case 1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                ST_Sql = ST_Sql & " SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 AS Bed, 1 AS Bes,'" & Onvan_A_Faktor & "' + Sharh_F, Code_F ,1, " & ID_SYS & ", 200 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Return False
        End Select
        ' Code_FA is named as the key column carrying Code_F. It is also the column that
        ' MDL_A_IS_Ghati and MDL_A_Price_Etebar query in HS_SSanad.
        If Mdls_Sanad.MDL_HS_Auto_Sanad(Meform, Mdls_Sanad.Zen_Noe_Sanad.zAnbar, nTMP, "Code_FA", Code_F, Date_F, "سند انبار - " & Onvan_A_Faktor, IS_Not_Form) = False Then Return False
        ' The function's result is whether dropping the work table succeeds.
        Return E_Data.Sql_Command(Meform, "DROP TABLE " & nTMP)
    End Function
    'پشتیباری
    Public Function Mdl_A_Sanad_old(ByVal Meform As Windows.Forms.Form, ByVal Code_F As Long, Optional ByVal IS_Noe_Form As Boolean = False) As Boolean
        ' Posts a faktor like Mdl_A_Sanad's grouped layout only. There is one header description
        ' without item placeholders and no extra counter rows. Every part is joined with plain
        ' Union, so rows identical in all columns merge into one. The work table is removed
        ' through dbo.Del_Filde.
        Dim D_Data As New DataSet
        Dim nTMP As String = Mdls_Sarresid.Mdl_TMP_Name("A_F_Sanad", True)
        Dim Strsql As String = "CREATE TABLE  " & nTMP & " (ID_SS bigint IDENTITY(1,1) NOT NULL, Code_H varchar(20) NOT NULL," & _
                    vbTab & "Code_SF bigInt NULL," & _
                    vbTab & "Sharh varchar(200) COLLATE Arabic_CI_AS  NULL ," & _
                    vbTab & "Bed bigint NOT NULL ," & _
                    vbTab & "Bes bigint NOT NULL ," & _
                    vbTab & "Code_Pr smallint NULL," & _
                    vbTab & "Code_Hz smallint NULL, Code_FA bigInt Not Null , ID_SH bigInt Null , Code_KS bigInt Null ,Code_KH bigInt Null ,ID_A_RI bigInt Null, " & _
                    "BGN tinyint  NULL CONSTRAINT [DF_tmp_" & nTMP & "]  DEFAULT ((1))," & _
                    vbTab & "ID_Sys smallint NOT NULL, RowNumber smallint NOT NULL,ISBED tinyint NULL) "
        If E_Data.Open_Data(Meform, D_Data, Strsql) = False Then Exit Function

        Dim ST_Sharh_H As String = ""
        Dim ST_Sql As String = ""

        Dim D_Faktor As New DataSet
        ' Header first, then the item total; the two reads do not depend on each other.
        If E_Data.Open_Data(Meform, D_Faktor, "Select Price_Kol,Date_F,Noe_F,Name_F,Tavasot,SN_F,Sharh_F,Takhfif_F,IS_Mal from A_Faktor Where Code_F = " & Code_F) = False Then Exit Function
        Dim Price_Kala As Object = E_Data.Find_Data(Meform, "select convert(bigint,SUM(NUM_F * (convert(bigint, Price) - convert(bigint, Takhfif)))) From A_Faktor_DTL Where Code_F =" & Code_F)


        Dim Date_F As String = D_Faktor.Tables("DB").Rows(0)("Date_F")
        Dim Noe_Faktor As Zen_Noe_Faktor = D_Faktor.Tables("DB").Rows(0)("Noe_F")
        Dim Name_F As Object = D_Faktor.Tables("DB").Rows(0)("Name_F")
        Dim Tavasot As Object = D_Faktor.Tables("DB").Rows(0)("Tavasot")
        Dim SN_F As Object = D_Faktor.Tables("DB").Rows(0)("SN_F")
        Dim Sharh_F As Object = D_Faktor.Tables("DB").Rows(0)("Sharh_F")
        Dim Takhfif_F As Object = D_Faktor.Tables("DB").Rows(0)("Takhfif_F")
        Dim IS_Mal As Boolean = D_Faktor.Tables("DB").Rows(0)("IS_Mal")

        Dim Code_SF_Mal As Long
        Dim Code_H_Mal As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Mal,Code_SF_MAL From A_Setting", Code_SF_Mal)
        Dim Code_SF_Avarez As Long
        Dim Code_H_Avarez As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_Avarez,Code_SF_Avarez From A_Setting", Code_SF_Avarez)

        ' The description template is read straight from Sharh_A_Faktor_<type>, with no layout
        ' setting.
        Dim Onvan_A_Faktor As String = E_Data.Find_Data(Meform, "Select Sharh_A_Faktor_" & Noe_Faktor & " From A_Setting")
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@CODE@", Mid(Code_F, 3))
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@DATE@", Date_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@NAME@", Name_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@VASET@", Tavasot)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@MATN@", Sharh_F)
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "@SERIAL@", SN_F)
        Onvan_A_Faktor = Onvan_A_Faktor & " "
        Onvan_A_Faktor = Replace(Onvan_A_Faktor, "'", "''")

        Dim Code_H_Avarez_KT As String = Nothing
        Dim Code_SF_Avarez_KT As Long
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_KT,Code_SF_KT From A_Setting", Code_SF_Avarez_KT)

                ST_Sql = ST_Sql & " SELECT H.Code_H_MJ AS Code_H, H.Code_SF_MJ AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT" & _
                                " GROUP BY H.Code_H_MJ, H.Code_SF_MJ, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT" & _
                                " Having F.Code_F = " & Code_F
            Case Zen_Noe_Faktor.F_K_Barghasht
                ' The Bes-first column list again flips every appended row for types 12 and 21.
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bes, Bed ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_FT,Code_SF_FT From A_Setting", Code_SF_Avarez_KT)
                ST_Sql = ST_Sql & " SELECT H.Code_H_BK AS Code_H, H.Code_SF_BK AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT" & _
                                " GROUP BY H.Code_H_BK, H.Code_SF_BK, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT" & _
                                " Having F.Code_F = " & Code_F
            Case Zen_Noe_Faktor.F_Forosh
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bes, Bed ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_FT,Code_SF_FT From A_Setting", Code_SF_Avarez_KT)
                ST_Sql = ST_Sql & " SELECT H.Code_H_F AS Code_H, H.Code_SF_F AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                "'" & Onvan_A_Faktor & "' AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT" & _
                                " GROUP BY H.Code_H_F, H.Code_SF_F, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT" & _
                                " Having F.Code_F = " & Code_F
            Case Zen_Noe_Faktor.F_F_Barghasht
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                Code_H_Avarez_KT = E_Data.Find_Dual_Data(Meform, "Select Code_H_KT,Code_SF_KT From A_Setting", Code_SF_Avarez_KT)
                ST_Sql = ST_Sql & " SELECT H.Code_H_BF AS Code_H, H.Code_SF_BF AS Code_SF, F.Code_Pr, F.Code_Hz, SUM(FF.Num_F * (convert(bigint, FF.Price) - convert(bigint, FF.Takhfif))) AS Bed, 0 AS Bes, " & _
                                "'" & Onvan_A_Faktor & "'  AS Sharh, F.Code_F," & "1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY H.Code_AT) as 'ROWNUMBER',4 FROM dbo.A_Faktor AS F INNER JOIN " & _
                                "dbo.A_Faktor_DTL AS FF ON F.Code_F = FF.Code_F INNER JOIN dbo.A_T_Kala AS K ON FF.Code_K = K.Code_K INNER JOIN dbo.A_T_Hesab AS H ON K.Code_AT = H.Code_AT" & _
                                " GROUP BY H.Code_H_BF, H.Code_SF_BF, F.Code_Pr, F.Code_Hz, F.Sharh_F, F.Code_F,H.Code_AT" & _
                                " Having F.Code_F = " & Code_F
        End Select
        ' Plain Union removes rows that match in every column, for example two parts producing the
        ' same account, amount, text and row number.
        ST_Sql = ST_Sql & " Union SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 AS Bed, Price_Kol AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
        ST_Sql = ST_Sql & " Union SELECT TH.Code_H_Z AS Code_H, TH.Code_SF_Z AS Code_SF, F.Code_Pr, F.Code_Hz, abs(H.Price_H) AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' + H.Name_FHZ, F.Code_F ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 100 as 'ROWNUMBER',2 FROM dbo.A_Faktor AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_F = H.Code_F INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 1 And F.Code_F = " & Code_F
        ST_Sql = ST_Sql & " Union SELECT TH.Code_H_Z AS Code_H, TH.Code_SF_Z AS Code_SF, F.Code_Pr, F.Code_Hz, 0 AS bed, abs(H.Price_H) AS Bes,'" & Onvan_A_Faktor & "' + H.Name_FHZ, F.Code_F ,1, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY Code_FHZ) * 200 as 'ROWNUMBER',3 FROM dbo.A_Faktor AS F INNER JOIN dbo.A_Hazine AS H ON F.Code_F = H.Code_F INNER JOIN dbo.A_T_Hazine AS TH ON H.Code_AHZ = TH.Code_AHZ WHERE H.Noe = 0 And F.Code_F = " & Code_F

        If IS_Mal = True And Code_H_Mal <> Nothing Then
            ST_Sql = ST_Sql & " Union SELECT '" & Code_H_Mal & "', " & ESH_Public.Null_Save(Code_SF_Mal) & ",Code_Pr ,Code_Hz , Price_Mal AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
            ST_Sql = ST_Sql & " Union SELECT '" & Code_H_Avarez & "', " & ESH_Public.Null_Save(Code_SF_Avarez) & ",Code_Pr ,Code_Hz , Price_Avarez AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
        End If
        ' Discount row on the account from A_Setting, with no balancing row on the faktor's
        ' account.
        If Takhfif_F > 0 And Code_H_Avarez_KT <> Nothing Then ST_Sql = ST_Sql & " Union SELECT '" & Code_H_Avarez_KT & "'," & Code_SF_Avarez_KT & ",Code_Pr ,Code_Hz , 0 as Bed , Takhfif_F AS Bes,'" & "تخفيف " & Onvan_A_Faktor & "' , Code_F ,1, " & ID_SYS & ", 100 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
        ' Same commission parts as in Mdl_A_Sanad.
        Dim Str_Vizitor As String = Mdl_A_Sanad_Vizitor(Meform, Code_F, Price_Kala, Onvan_A_Faktor)
        If Str_Vizitor Is Nothing Then Exit Function
        ST_Sql = ST_Sql & Str_Vizitor
        If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
        ' Same one-unit balancing as Mdl_A_Sanad.
        Select Case CLng(E_Data.Find_Data(Meform, "Select Sum(Bed)-Sum(Bes) From " & nTMP))
            Case -1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                ST_Sql = ST_Sql & " SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 1 AS Bed, 0 AS Bes,'" & Onvan_A_Faktor & "' + Sharh_F, Code_F ,1, " & ID_SYS & ", 200 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F

                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Return False
            Case 0
            Case 1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,Code_FA, BGN, ID_Sys, RowNumber,IsBed) "
                ST_Sql = ST_Sql & " SELECT Code_H , Code_SF ,Code_Pr ,Code_Hz , 0 AS Bed, 1 AS Bes,'" & Onvan_A_Faktor & "' + Sharh_F, Code_F ,1, " & ID_SYS & ", 200 as ROWNUMBER,1 FROM dbo.A_Faktor Where Code_F = " & Code_F
                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Return False
        End Select
        ' Success then depends on dbo.Del_Filde removing the work table.
        If Mdls_Sanad.MDL_HS_Auto_Sanad(Meform, Mdls_Sanad.Zen_Noe_Sanad.zAnbar, nTMP, "Code_FA", Code_F, Date_F, "سند انبار - " & Onvan_A_Faktor, IS_Noe_Form) = False Then Return False
        Return E_Data.Sql_Command(Meform, "dbo.Del_Filde '" & nTMP & "'")
    End Function

    ''' <summary>
    '''  ایجاد سند حسابداری برای واسطه ها
    ''' </summary>
    Public Function Mdl_A_Sanad_Vizitor(ByVal Meform As Windows.Forms.Form, ByVal Code_F As Long, ByVal sum_Kala As Double, ByVal Sharh_Sanad As String) As String
        ' Builds UNION parts, not rows. Each string starts with Union and yields the same 12
        ' columns as the caller's INSERT, so the caller's column order decides which side each
        ' amount reaches.
        Dim D_Tafsil As New DataSet
        Dim ST_Union_Bes As String = ""
        ' Exit Function returns Nothing on failure, and both callers treat that as a signal to
        ' abort.
        If E_Data.Open_Data(Meform, D_Tafsil, "SELECT TV.*, V.Code_F, V.Ravesh, V.Darsad, V.Noe, V.Vaset,Price_Kol, F.Code_PR, F.Code_Hz,F.Code_H ,F.Code_SF FROM dbo.A_Faktor AS F INNER JOIN dbo.A_Vizit AS V ON F.Code_F = V.Code_F INNER JOIN dbo.A_T_Vizitor AS TV ON V.Code_AV = TV.Code_AV Where F.Code_F =" & Code_F) = False Then Exit Function
        Dim ST_Abs As String
        Dim ST_Abs2 As String
        ' One pass per commission row of the faktor; none at all yields an empty string.
        For i As Integer = 0 To D_Tafsil.Tables("DB").Rows.Count - 1
            Dim Ravesh As Integer = D_Tafsil.Tables("DB").Rows(i)("Ravesh")
            Dim Darsad As Double = D_Tafsil.Tables("DB").Rows(i)("Darsad")

            Dim Code_SF_Vasete_KT As Long
            ' The settings account is read again on every row, though its code is the same for all
            ' of them.
            Dim Code_H_Vasete_KT As String = E_Data.Find_Dual_Data(Meform, "Select Code_H_VZ,Code_SF_VZ From A_Setting", Code_SF_Vasete_KT)

            ST_Abs = ""
            ST_Abs2 = ""
            Dim Price_V As Double = 0
            ' Ravesh 0 uses Darsad as a fixed amount, 1 as a percentage of sum_Kala rounded to
            ' whole units, and 2 gives nothing. Example: Darsad 2.5 on 1,200,000 gives 30000.
            Select Case Ravesh
                Case 0
                    Price_V = Darsad
                Case 1
                    Price_V = Math.Round(Darsad * sum_Kala / 100)
                Case 2
                    Price_V = 0
            End Select
            ' Noe 0 and 2 put the amount first on the commission row's Code_H_S and second on the
            ' settings account; Noe 1 swaps the two.
            Select Case Val(D_Tafsil.Tables("DB").Rows(i)("Noe"))
                Case 0
                    ST_Abs = Price_V & ",0"
                    ST_Abs2 = "0," & Price_V
                Case 1
                    ST_Abs = "0," & Price_V
                    ST_Abs2 = Price_V & ",0"
                Case 2
                    ST_Abs = Price_V & ",0"
                    ST_Abs2 = "0," & Price_V
            End Select
            ' Zero or negative amounts add no rows, and a Ravesh outside 0 to 2 leaves Price_V at
            ' 0 and is skipped.
            If Price_V > 0 Then
                ' Both rows share RowNumber 400 + i and ISBED 5; quotes in Name_AV are doubled
                ' before going into the literal.
                ST_Union_Bes = ST_Union_Bes & "Union Select '" & D_Tafsil.Tables("DB").Rows(i)("Code_H_S") & "' , " & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_SF_S")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_PR")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_HZ")) & "," & ST_Abs & ",'" & Sharh_Sanad & Replace(D_Tafsil.Tables("DB").Rows(i)("Name_AV").ToString, "'", "''") & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,5"
                ST_Union_Bes = ST_Union_Bes & "Union Select '" & Code_H_Vasete_KT & "' , " & ESH_Public.Null_Save(Code_SF_Vasete_KT) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_PR")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_HZ")) & "," & ST_Abs2 & ",'" & Sharh_Sanad & Replace(D_Tafsil.Tables("DB").Rows(i)("Name_AV").ToString, "'", "''") & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,5"
            End If
            ' Independently of the amount, Vaset moves the whole Price_Kol. It goes in the second
            ' position on Code_H_S and the first on the faktor's own Code_H, tagged ISBED 6.
            If D_Tafsil.Tables("DB").Rows(i)("Vaset") = True Then
                ST_Union_Bes = ST_Union_Bes & "Union Select '" & D_Tafsil.Tables("DB").Rows(i)("Code_H_S") & "' , " & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_SF_S")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_PR")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_HZ")) & ",0," & D_Tafsil.Tables("DB").Rows(i)("Price_Kol") & ",'" & Sharh_Sanad & " حساب واسط " & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,6"
                ST_Union_Bes = ST_Union_Bes & "Union Select '" & D_Tafsil.Tables("DB").Rows(i)("Code_H") & "' , " & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_SF")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_PR")) & "," & ESH_Public.Null_Save(D_Tafsil.Tables("DB").Rows(i)("Code_HZ")) & "," & D_Tafsil.Tables("DB").Rows(i)("Price_Kol") & ",0,'" & Sharh_Sanad & " حساب واسط " & "'," & Code_F & ",1, " & ID_SYS & ", " & 400 + i & " as ROWNUMBER,6"
            End If
        Next

        Return ST_Union_Bes
    End Function
#End Region

#Region "G Kardex"
    Public Function Mdl_A_G_Kardex(ByVal Meform As Windows.Forms.Form, ByVal Noe_Report As Zen_Noe_Prv, ByVal Code_K As Long, ByVal Code_AN As Long, Optional ByVal Date_F As String = "", Optional ByVal SQL_Mojodi As String = "", Optional ByVal zTop As Long = 0, Optional ByVal zLeft As Long = 0) As Boolean
        ' Shows a wait notice and builds a running stock card for one item in one warehouse in
        ' temp tables, then opens it in Frm_Prv. Both temp tables are dropped and the notice
        ' removed on every path through the Laxeh label.
        MdlsPoblic.ESH_Public.Mdl_Wait(Meform, "لطفا چند لحظه صبر كنيد...")
        ' The # prefix makes these session temp tables, which is why tempdb is checked before
        ' dropping them at the end.
        Dim nTMP1 As String = "#" & Mdl_TMP_Name("A_KRT_", True)
        Dim nTMP2 As String = "#" & Mdl_TMP_Name("A_KTR2_", True)
        ' Callers can pass another table or view with the same columns; A_Mojody_List is the
        ' default source.
        If SQL_Mojodi = "" Then SQL_Mojodi = " A_Mojody_List  "

        Dim Name_Anbar_ezafe As String = E_Data.Find_Data(Meform, "select Name_AN from A_T_Anbar Where Code_AN = " & Code_AN)

        ' An empty Date_F means no date limit; otherwise rows up to and including that date count,
        ' with quotes doubled.
        Dim Wer As String = " Where Code_K = " & Code_K & " AND Code_AN =" & Code_AN & IIf(Date_F = "", "", " AND Date_F <='" & Replace(Date_F, "'", "''") & "'")
        Dim zStrSql As String = ""
        ' radif fixes the card order: date ascending, then Num_V descending within a date, then
        ' Noe, Code_F and ID_FF as tie-breakers.
        zStrSql = zStrSql & "  Select Top 100 Percent ROW_NUMBER() OVER (ORDER BY Date_F Asc,Num_V Desc,Noe Asc,Code_F Asc,ID_FF Asc) AS 'radif'" & vbCrLf
        zStrSql = zStrSql & ", ID_FF,Date_F,Code_AN,Code_F,Code_K,Num_F,Noe_FF,Noe_F,Noe,Kind,Sharh_F,Num_V,Num_S,Code_FF,XBGN,BGM,Price_V,Price_S,Price_VR,Price_SR "
        zStrSql = zStrSql & " Into " & nTMP1 & " from " & SQL_Mojodi & vbCrLf & Wer & vbCrLf
        If E_Data.Sql_Command(Meform, zStrSql) = False Then GoTo Laxeh


        zStrSql = " Select Top 100 Percent radif ,ID_FF,Date_F,Code_AN,Code_F,Code_K,Num_F,Noe_FF,Noe_F,Noe,Kind,Sharh_F,Num_V,Num_S,Code_FF,XBGN,BGM,Price_V,Price_S,Price_VR,Price_SR" & vbCrLf
        ' Running totals: each row sums every row with radif up to its own, so work grows with the
        ' square of the row count. Noe_FF multiplies each quantity: with Noe_FF 1 for 10 units
        ' then −1 for 3, Num_M reads 10 then 7.
        zStrSql = zStrSql & ",(Select Sum(cast(Num_F as money)*Noe_FF) From " & nTMP1 & " Where Radif <= T1.Radif And Code_K = T1.Code_K) As Num_M" & vbCrLf
        ' Price_M and Price_MR run the same way over (Price_S + Price_V) and (Price_SR +
        ' Price_VR), each cast to bigint before multiplying.
        zStrSql = zStrSql & ",(Select Sum(cast(Num_F as money)*Noe_FF*(CAST(Price_S+Price_V AS BIGINT))) From " & nTMP1 & " Where Radif <= T1.Radif And Code_K = T1.Code_K) As Price_M " & vbCrLf
        zStrSql = zStrSql & ",(Select Sum(cast(Num_F as money)*Noe_FF*(CAST(Price_SR+Price_VR AS BIGINT))) From " & nTMP1 & " Where Radif <= T1.Radif And Code_K = T1.Code_K) As Price_MR " & vbCrLf
        zStrSql = zStrSql & " Into " & nTMP2 & " From " & nTMP1 & " T1 Order By Radif"

        If E_Data.Sql_Command(Meform, zStrSql) = False Then GoTo Laxeh
        ' Both report types take the same data; the choice only reaches Frm_Prv.
        Select Case Noe_Report
            Case Zen_Noe_Prv.zn_A_Kardex
            Case Zen_Noe_Prv.zn_A_Kardex_Rialy
        End Select
        Dim Name_Kala As String = E_Data.Find_Data(Meform, "Select Name_K From A_T_Kala Where Code_K =" & Code_K)
        ' Opens the preview on nTMP2 at the given position. The temp table has to exist for as
        ' long as the form reads it, so cleanup comes after.
        MDL_Form_Load(Meform, New Frm_Prv("كاردكس " & Name_Kala & " - " & Name_Anbar_ezafe, Noe_Report, nTMP2, "", zTop, zLeft), , , False)
        ' Del_Filde is tried first; the drops at Laxeh catch the table whether or not it
        ' succeeded.
        If E_Data.Sql_Command(Meform, " Del_Filde " & nTMP2) = False Then

        End If
Laxeh:
        ' Runs on success and after any GoTo, so a failed step still clears both temp tables and
        ' the wait notice.
        E_Data.Sql_Command(Meform, "IF OBJECT_ID('tempdb.." & nTMP1 & "') IS NOT NULL DROP TABLE " & nTMP1)
        E_Data.Sql_Command(Meform, "IF OBJECT_ID('tempdb.." & nTMP2 & "') IS NOT NULL DROP TABLE " & nTMP2)
        MdlsPoblic.ESH_Public.Mdl_Wait_Remove(Meform)
    End Function
#End Region

#Region "MDL_Faktor_Level"
    ''' <summary>
    ''' برای این فاکتور برگشت صادر شده است یا نه
    ''' </summary>
    Public Function MDL_A_IS_Barghast(ByVal Meform As Windows.Forms.Form, ByVal Code_F As Long, Optional ByVal IS_YES_NO As Boolean = False) As Boolean
        ' True means the faktor must not proceed because some faktor names this one in Code_F_B.
        ' When none does, the result is False.
        If E_Data.Find_Data(Meform, "Select Code_F From A_Faktor Where Code_F_B = " & Code_F) <> Nothing Then
            ' Without IS_YES_NO, an existing return faktor only informs and blocks. With it, the
            ' user may allow another, and Yes returns False.
            If IS_YES_NO = False Then
                E_Error.MDL_MsgBox("براي اين فاكتور برگشت صادر شده است و قابل حذف و اصلاح نمي باشد", 1, "", 0)
                Return True
            Else
                If E_Error.MDL_MsgBox("براي اين فاكتور برگشت صادر شده است آیا مایل به صدور برگشت دیگری هستید؟", 4, "", 0) = MsgBoxResult.Yes Then
                    Return False
                Else
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' بررسی امکان حذف یا اصلاح فاکتور
    ''' </summary>
    Public Function MDL_A_IS_Ghati(ByVal Meform As Windows.Forms.Form, ByVal cCode_F As Long) As Boolean
        ' Checks run in order and the first blocking one returns True: user level, then BGM of 2
        ' or more (Mdl_A_Sanad_Rialy sets 10), then the linked accounting document. Passing all
        ' returns False.
        If Mdl_Faktor_Level(Meform, cCode_F) = True Then Return True
        If E_Data.Find_Data(Meform, "Select BGM From A_Faktor Where Code_F = " & cCode_F) >= 2 Then
            E_Error.MDL_MsgBox("اين فاكتور ريالي شده است و قابل حذف و اصلاح نمي باشد", 1, "", 0)
            Return True
        End If
        ' HS_SSanad rows carry Code_FA, the key Mdl_A_Sanad hands to MDL_HS_Auto_Sanad; without a
        ' positive Code_S the document checks are skipped.
        Dim Code_S As Object = E_Data.Find_Data(Meform, "Select Code_S From HS_SSanad Where Code_FA = " & cCode_F)
        If Code_S > 0 Then
            ' A permanent document blocks with a message; otherwise Mdl_Sanad_Level decides.
            If Mdl_Sanad_Daem(Meform, Code_S, Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Ebtal) = True Then
                E_Error.MDL_MsgBox("سند حسابداري مرتبط به اين فاكتور دائمي شده است و قابل حذف و اصلاح نمي باشد", 1, "", 0)
                Return True
            Else
                If Mdl_Sanad_Level(Meform, Code_S) Then Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' این فاکتور طبقه بندی شده است و توسط شما قابل تغییر نمی باشد
    ''' </summary>
    Public Function Mdl_Faktor_Level(ByVal Meform As Windows.Forms.Form, Optional ByRef cCode_F As Long = 0, Optional ByVal cNoe As ESH.Public.User.ZS_User_Levle = 0) As Boolean
        ' A zero cNoe means Level_U is looked up on the faktor; passing a level skips the query.
        If cNoe = 0 Then cNoe = E_Data.Find_Data(Meform, "Select Level_U From A_Faktor Where Code_F =" & cCode_F)
        ' Blocks when the user's Level_User exceeds the faktor's level. A user at 3 cannot change
        ' a faktor at 2, but can change one at 3 or 5.
        If ESH_User.z_User.Level_User > cNoe Then
            E_Error.MDL_MsgBox("اين فاكتور طبقه بندي شده است و توسط شما قابل تغيير نمي باشد", 2, "فاكتور", 0)
            Return True
        End If
    End Function
#End Region

#Region "MDL_Max_Faktor"
    ''' <summary>
    ''' بیشترین شماره اختصاصی را معادل شماره رسید و حواله برمیگرداند
    ''' </summary>
    Public Function Mdl_AN_Max_Faktor(ByVal Meform As Windows.Forms.Form, ByVal Noe_Faktor As Zen_Noe_Faktor, Optional ByVal ID_Shobe As Long = 0) As Long
        ' Returns the next number after the two-character type prefix. With no rows, isnull
        ' supplies the type plus '0', e.g. '210', and Substring from the third character gives 0,
        ' so the result is 1. A maximum Code_F of 21057 gives 58. With IS_Shobe on and a branch
        ' given, only that branch's faktors count.
        If IS_Shobe = True And ID_Shobe > 0 Then
            Dim Code_F_Select As Long = E_Data.Find_Data(Meform, "Select CAST(Substring(ltrim(isnull(MAX(Code_F),ltrim(" & Noe_Faktor & ")+'0')),3,12) as BIGINT)+1 " & _
                              "From A_Faktor Where Code_Shobe = " & ID_Shobe & "  AND Noe_F =" & Noe_Faktor)
            Return Code_F_Select
        Else
            Dim Code_F_Select As Long = E_Data.Find_Data(Meform, "Select CAST(Substring(ltrim(isnull(MAX(Code_F),ltrim(" & Noe_Faktor & ")+'0')),3,12) as BIGINT)+1 " & _
                              "From A_Faktor Where Noe_F =" & Noe_Faktor)
            Return Code_F_Select
        End If


    End Function

    Public Function Mdl_AN_Max_Faktor_H(ByVal Meform As Windows.Forms.Form, ByVal Noe_Faktor As Zen_Noe_Faktor) As Long
        ' Works on Code_HF values whose first two characters equal the type; the third argument is
        ' the type with 1 appended, e.g. 521 for 52. Mid then drops the two-character prefix, so
        ' 52007 returns 7.
        Dim Num_Out As Long = CLng(E_Data.Max_Data(Meform, "A_Faktor Where left(Code_HF,2) =" & Noe_Faktor, "Code_HF", CInt(Noe_Faktor & 1)))
        Return Mid(Num_Out, 3)
    End Function

#End Region

#Region "Reports & Prints"
    Public Function MDL_A_Print_Faktor(ByVal Meform As Windows.Forms.Form, ByVal Noe_Faktor As Zen_Noe_Faktor, ByVal Code_F As Long, ByVal Onvan As String, ByVal xPrice As Double, Optional ByVal SQL_Group As String = Nothing) As Boolean
        Dim D_Faktor As New DataSet
        Dim Name_Report As String = ""
        ' Production and transfer documents live in their own tables and print with their own
        ' report names. Each adds a header table and an item table to D_Faktor under the name
        ' given as the last argument.
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_T_Tolid_Riz
                ' A failed header read returns False; the result of the item read is not checked.
                If E_Data.Open_Data(Meform, D_Faktor, "Select Code_T as [شماره حواله],Date_T as [تاريخ فاكتور],SN_T as [سريال],Sharh_T as [شرح],Code_AN as [کد انبار ماده اولیه],Code_K as [کد کالای اولیه],Num_K as [تعداد],Price_M as [نرخ ماده اولیه],Code_Pr as [کد پروژه],Code_Hz as [مرکز هزینه] From A_Tolid Where Code_T =" & Code_F, , "حواله") = False Then Exit Function
                E_Data.Open_Data(Meform, D_Faktor, "Select ID_FT as [شماره ثبت],Code_T as [شماره حواله],Code_AN as [کد انبار],Code_K as [كد كالا],Num_F as [تعداد], Price_M as [نرخ] From A_Tolid_DTL Where Code_T = " & Code_F, , "اقلام حواله")
                Return Mdls_Report.Mdl_Reprot_Load(Meform, D_Faktor, "HS_A_TR", Onvan, False)
            Case Zen_Noe_Faktor.F_T_Tolid
                If E_Data.Open_Data(Meform, D_Faktor, "Select Code_T as [شماره حواله],Date_T as [تاريخ فاكتور],SN_T as [سريال],Sharh_T as [شرح],Code_AN as [کد انبار ماده تولیدی],Code_K as [کد کالای تولیدی],Num_K as [تعداد],Price_M as [نرخ ماده تولیدی],Code_Pr as [کد پروژه],Code_Hz as [مرکز هزینه],Code_AN as [کد انبار ماده اولیه],Code_K as [کد کالای اولیه],Price_M as [نرخ ماده اولیه] From A_Tolid Where Code_T =" & Code_F, , "حواله") = False Then Exit Function
                E_Data.Open_Data(Meform, D_Faktor, "Select ID_FT as [شماره ثبت],Code_T as [شماره حواله],Code_AN as [کد انبار],Code_K as [كد كالا],Num_F as [تعداد], Price_M as [نرخ],Code_AN2 as [کد انبار ضایعات],Code_K2 as [كد كالا ضایعات],Num_F2 as [تعداد ضایعات], Price_M2 as [نرخ ضایعات] From A_Tolid_DTL Where Code_T = " & Code_F, , "اقلام حواله")

                Return Mdl_Reprot_Load(Meform, D_Faktor, "HS_A_TL", Onvan, False)
            Case Zen_Noe_Faktor.F_T_Tabdil
                If E_Data.Open_Data(Meform, D_Faktor, "Select Code_TB as [شماره حواله], Date_TB as [تاريخ فاكتور],SN_TB as [سريال],Sharh_TB as [شرح],Code_AN as [كد انبار مبدا],Code_AN2 as [كد انبار مقصد]  From A_Tabdil  Where Code_TB =" & Code_F, , "حواله") = False Then Exit Function
                E_Data.Open_Data(Meform, D_Faktor, "Select ID_FTB as [شماره ثبت],Code_TB as [شماره حواله],Code_K as [كد كالا],Num_F as [تعداد] From A_Tabdil_DTL Where Code_TB = " & Code_F, , "اقلام حواله")
                Return Mdl_Reprot_Load(Meform, D_Faktor, "HS_A_TA", Onvan, False)
        End Select

        ' Without a Code_F, SQL_Group names a source whose Code_FF column lists the faktors to
        ' print together; a positive Code_F replaces this with a single faktor.
        Dim Where As String = "Where Code_F In(Select Code_FF From " & SQL_Group & ")"
        If Code_F > 0 Then Where = "Where Code_F =" & Code_F

        ' Right(..., Len − 2) shows codes without their two-character type prefix, and the tax
        ' columns stay NULL unless IS_Mal is 1. Code_F is also kept under its own name in each
        ' faktor table.
        If E_Data.Open_Data(Meform, D_Faktor, "Select Right(Code_F,Len(Code_F)-2) as [شماره فاكتور],Right(Code_HF,Len(Code_HF)-2) as [شماره حواله-رسید], Date_F as [تاريخ فاكتور],SN_F as [سريال],Code_H as [كد حساب],Code_SF as [كد سرفصل],Code_Pr as [كد پروژه], Code_Hz as [مركز هزينه],Sharh_F as [شرح],Code_AP as [کد اشخاص],Name_F as [نام],Tavasot as [توسط],Tel as [تلفن],Takhfif_F as [تخفيف],Price_Kol as [مبلغ قابل پرداخت],dbo.Get_AH_Harf(Price_Kol,'ریال') as [مبلغ به حروف],dbo.A_Noe_F(Noe_F) as [نوع فاکتور],case IS_MaL When 1 then Price_Mal end as [مبلغ مالیات],case IS_MaL When 1 then Price_Avarez end as [مبلغ عوارض],Code_F " & vbCrLf & _
                    "                    ,Date_Update as [تاریخ آخرین تغییرات]" & vbCrLf & _
                    "                    From A_Faktor " & Where, , "فاكتور") = False Then Exit Function
        Name_Report = "HS_A_FF"
        ' Rows(0) needs at least one header row; its Code_SF is passed on to Mdl_Reprot_Load.
        Dim Code_SF As Long = ESH_Public.Null_Load(D_Faktor.Tables(0).Rows(0)("كد سرفصل"))

        ' The Fild1 and Fild2 captions take whatever A_Fild_1 and A_Fild_2 hold at the time of the
        ' call.
        E_Data.Open_Data(Meform, D_Faktor, "Select ID_FF as [شماره ثبت], Right(Code_F,Len(Code_F)-2) as [كد فاكتور],Code_K as [كد كالا],Code_AN as [كد انبار], Sharh_K as [شرح كالا],Code_VH as [واحد],Num_F as [تعداد],Zarib as [ضريب],Price as [مبلغ],Takhfif as [تخفيف],Takhfif_P as [تخفیف درصدی],Price_M as [بهاي تمام شده],Fild1 as [" & A_Fild_1 & "],Fild2 as [" & A_Fild_2 & "],Code_F From A_Faktor_DTL " & Where, , "اقلام فاكتور")


        E_Data.Open_Data(Meform, D_Faktor, "Select A_Hazine.Code_AHZ as [كد],Name_AHZ as [عنوان هزينه],Name_FHZ as [شرح هزينه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Price_H as [مبلغ] From A_Hazine Inner Join A_T_Hazine ON A_Hazine.Code_AHZ = A_T_Hazine.Code_AHZ " & Where, , "هزينه ها")

        ' Replace with a count of 1 turns the leading Where into AND so the filter joins the chap
        ' condition; only commission rows with a non-zero chap print.
        E_Data.Open_Data(Meform, D_Faktor, "Select A_Vizit.Code_AV as [كد],Name_AV as [نام واسطه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Vaset as [به حساب واسط] From A_Vizit Inner Join A_T_Vizitor ON A_Vizit.Code_AV = A_T_Vizitor.Code_AV Where isnull(chap,0) <> 0 " & Replace(Where, "Where", "AND", 1), , "واسطه ها")

        ' The tax percentages and the persons list are not filtered by faktor.
        E_Data.Open_Data(Meform, D_Faktor, "Select Darsad_Mal as [درصد مالیات],Darsad_Avarez as [درصد عوارض],Cast(Darsad_Mal + Darsad_Avarez as Money) as [مجموع مالیات و عوارض] From A_Setting ", , "تنظیمات مالیات بر ارزش افزوده")

        E_Data.Open_Data(Meform, D_Faktor, "Select Code_AP as [کد اشخاص],Name_AP as [نام اشخاص] from A_T_Person", , "اشخاص")

        Return Mdl_Reprot_Load(Meform, D_Faktor, Name_Report, Onvan, True, True, True, True, , Code_SF)
    End Function
#End Region

#Region "Vaziat Faktor"
    ''' <summary>
    ''' بررسی وضعیت ریالی لیست فاکتور ها
    ''' </summary>
    Public Function MDL_A_BGN(ByVal Meform As Windows.Forms.Form, Optional ByVal Name_tmp_G_Report As String = "A_Faktor") As String
        ' Returns an empty string when every row is set, otherwise a message with the count.
        ' A_Faktor is checked on BGN, and any other table name, such as a report table, on XBGN.
        Dim Error_BGN As String = ""
        Dim zResult As Long
        Select Case Name_tmp_G_Report
            Case "A_Faktor"
                zResult = E_Data.Find_Data(Meform, " Select Count(*) From " & Name_tmp_G_Report & " Where BGN = 0")
            Case Else
                zResult = E_Data.Find_Data(Meform, " Select Count(*) From " & Name_tmp_G_Report & " Where XBGN = 0")
        End Select

        If zResult > 0 Then Error_BGN = "تعداد " & zResult & " عدد فاكتور قطعي نشده داريد"
        Return Error_BGN
    End Function
#End Region

#Region "SMS"
    Public Function Mdl_A_SMS(ByVal Meform As Windows.Forms.Form, ByVal Code_SF As Long, ByVal SMS_Price As Double, ByVal SMS_Mande As Double, ByVal Code_F As Long, ByVal Date_Faktor As String, Optional ByVal cName_Form As String = "فاكتور", Optional ByVal xCode_F As Long = 0) As Boolean
        ' Stops silently when the user lacks SMS permission or the sarfasl has no mobile longer
        ' than 7 characters. It also stops when SF_SMS_Noe is 0 or 3.
        If ESH_User.Mdl_User_SMS(False) = False Then Exit Function
        Dim SF_SMS_Noe As Integer
        Dim SF_SMS_Name As String = Nothing
        Dim SF_LName As String = Nothing
        Dim SF_Mobile As String = Nothing
        Dim SF_Sanad As String = Nothing
        Dim SF_Varizy As String = ""
        Dim SF_Takhfif As String = ""
        Dim SF_Matn As String = ""
        Dim SF_Company As String = ""
        Dim Name_Form As String = Nothing

        Dim D_Data As New DataSet
        If E_Data.Open_Data(Meform, D_Data, "Select Mobile_SF,SF_SMS_Noe,SF_SMS_Name,LName_SF + ' ' +  Fame_SF ,Company_SF From H_Sarfasl Where len(Mobile_SF) > 7 And  Mobile_SF <> '' And Code_SF = " & Code_SF) = False Then Exit Function
        With D_Data.Tables(0)
            If .Rows.Count = 0 Then Exit Function
            SF_Mobile = .Rows(0).Item(0).ToString
            SF_SMS_Noe = Val(ESH_Public.Null_Load(.Rows(0).Item(1)))
            SF_SMS_Name = ESH_Public.Null_Load(.Rows(0).Item(2))
            SF_LName = .Rows(0).Item(3).ToString
            SF_Company = .Rows(0).Item(4).ToString

            If SF_SMS_Noe = 0 Or SF_SMS_Noe = 3 Then Exit Function
            ' For one fixed salutation, the company name replaces the person's name.
            If SF_SMS_Name = "مدیریت محترم" Then SF_LName = SF_Company

            Name_Form = cName_Form
            ' The balance is SMS_Mande plus Bed minus Bes over this sarfasl's rows in documents
            ' with BGN 1 and BGM above 2.
            SF_Varizy = SMS_Mande + Val(E_Data.Find_Data(Meform, "Select Sum(Bed) - Sum(Bes) From  dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S Where HS_Sanad.BGN = 1 And HS_Sanad.BGM > 2 And Code_SF = " & Code_SF))

            ' Val reads only the leading number, so each value gets one suffix. 500 gets the
            ' first; −200 becomes 200 with the second, and the last test then sees 200, not 0.
            If Val(SF_Varizy) > 0 Then SF_Varizy = SF_Varizy & " ریال بدهكار"
            If Val(SF_Varizy) < 0 Then SF_Varizy = Math.Abs(Val(SF_Varizy)) & " ریال بستانكار"
            If Val(SF_Varizy) = 0 Then SF_Varizy = SF_Varizy & " ريال"

            SF_Matn = SF_SMS_Name & " " & SF_LName & vbCrLf
            SF_Takhfif = "مبلغ " & SMS_Price & " ریال طي " & Name_Form & " به شماره " & Code_F & " مورخ " & Date_Faktor & " به حساب شما منظور گرديد" & vbCrLf
            SF_Sanad = "مانده حساب شما " & SF_Varizy & " می باشد" & vbCrLf
            SF_Company = Company_Name
            ' The text has four parts: salutation and name, the amount with document name, number
            ' and date, the balance, and the global Company_Name. The mode 2 and xCode_F go to
            ' MDL_SMS_Send_Save with it.
            Call Mdls_SMS.MDL_SMS_Send_Save(Meform, 2, xCode_F, SF_Mobile, SF_Matn & SF_Takhfif & SF_Sanad & SF_Company)

        End With
    End Function
#End Region

#Region "5 Sanad Rialy"
    ''' <summary>
    ''' گرفتن پرینت سند ریالی
    ''' </summary>
    Public Function MDL_A_Rialy_PR(ByVal Meform As Windows.Forms.Form, ByVal Code_AN As Long, ByVal Date_F As String, Optional ByVal IS_Select As Boolean = False, Optional ByRef Num_Error As Long = 0, Optional ByRef is_Havale As Long = 0) As Boolean
        ' Any row with Noe_F 51 or 52 anywhere in A_Mojody_List returns True at once, with that
        ' count in is_Havale, before any table is made.
        is_Havale = E_Data.Find_Data(Meform, "Select Count(*) From A_Mojody_List Where Noe_F in(51,52)")
        If is_Havale > 0 Then Return True
        Dim nTMP As String = Mdls_Sarresid.Mdl_TMP_Name("A_Rpt_", True)
        Dim ST_Sql As String = Nothing
        Dim ST_Sql2 As String = Nothing

        ST_Sql = ST_Sql & " Create Table " & nTMP & "X (radif bigInt ,ID_FF bigInt , Date_F Varchar(10), Code_AN Int, Code_F bigInt , Code_K bigInt , Num_F money, Noe_FF smallint, Noe_F tinyint, Kind Varchar(3), Noe tinyint,Code_FF int)"
        ' Quantities are stored signed (Num_F × Noe_FF) and numbered by warehouse, item and date,
        ' with Noe_FF descending first within a date.
        ST_Sql = ST_Sql & " Insert into  " & nTMP & "X Select Top 100 Percent ROW_NUMBER() OVER (ORDER BY Code_AN,Code_K,Date_F,Noe_FF Desc,Noe,Code_F,ID_FF) AS 'radif' ,ID_FF, Date_F, Code_AN, Code_F, Code_K, Num_F * Noe_FF, Noe_FF, Noe_F, Kind, Noe,Code_FF  From A_Mojody_List "
        ST_Sql = ST_Sql & " WHERE Date_F <= '" & Replace(Date_F, "'", "''") & "' AND Code_AN = " & Code_AN & " Order By Code_AN,Code_K,Date_F,Noe_FF Desc,Noe,Code_F,ID_FF "

        ST_Sql2 = " Create Table " & nTMP & " (radif bigInt ,ID_FF bigInt , Date_F Varchar(10), Code_AN Int, Code_F bigInt , Code_K bigInt , Num_F money, Noe_FF smallint, Noe_F tinyint, Kind Varchar(3), Noe tinyint,Code_FF int,Sum_F money)"
        ST_Sql2 = ST_Sql2 & " Insert into  " & nTMP
        ST_Sql2 = ST_Sql2 & " Select Top 100 Percent radif ,ID_FF, Date_F, Code_AN, Code_F, Code_K, Num_F, Noe_FF, Noe_F, Kind, Noe,Code_FF,"
        ' Sum_F is the running balance per item up to each row. Example: +5 then −7 on one item
        ' gives 5 and −2, and the −2 row counts as one error.
        ST_Sql2 = ST_Sql2 & " (Select Sum(Num_F) From " & nTMP & "X TR Where Radif <= T1.Radif And Code_K = T1.Code_K) AS Sum_F From " & nTMP & "X T1 Order By Radif"

        If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
        If E_Data.Sql_Command(Meform, ST_Sql2) = False Then Exit Function

        ' Select mode only counts rows with a negative balance into Num_Error; otherwise report 8
        ' previews the table.
        If IS_Select = True Then
            Dim Num_Error_T As Long = E_Data.Find_Data(Meform, "Select Count(*) From " & nTMP & " Where Sum_F < 0 ")
            Num_Error = Num_Error_T
        Else
            MDL_Form_Load(Meform, New Frm_Prv("گردش كالاها", 8, nTMP), , , False)
        End If
        ' Both tables are removed through Del_Filde, and a failure there returns False even though
        ' the check itself ran.
        If E_Data.Sql_Command(Meform, " Del_Filde " & nTMP) = False Then Exit Function
        If E_Data.Sql_Command(Meform, " Del_Filde " & nTMP & "X") = False Then Exit Function
        Return True
    End Function

    ''' <summary>
    ''' تهیه سند ریالی یک انبار
    ''' </summary>
    Public Function Mdl_A_Sanad_Rialy(ByVal Meform As Windows.Forms.Form, ByVal Code_RL As Long, ByVal Code_AN As Long, ByVal Start_Date As String, ByVal End_Date As String) As Boolean
        ' Posts one cost document for a warehouse and date range. It then marks the range's
        ' documents with BGM 10 through Mdl_A_Set_BGM, which MDL_A_IS_Ghati treats as locked.
        Dim D_Faktor As New DataSet
        Dim nTMP As String = Mdls_Sarresid.Mdl_TMP_Name("A_F_Sanad", True)
        ' Same work-table shape as Mdl_A_Sanad, except that ID_A_RI is required and Code_FA
        ' optional, since these rows are keyed on Code_RL.
        Dim Strsql As String = "CREATE TABLE  " & nTMP & " (ID_SS bigint IDENTITY(1,1) NOT NULL, Code_H varchar(20) NOT NULL,Code_SF bigInt NULL,Sharh varchar(200) COLLATE Arabic_CI_AS  NULL ,Bed bigint NOT NULL ," & vbTab & "Bes bigint NOT NULL ," & vbTab & "Code_Pr smallint NULL," & vbTab & "Code_Hz smallint NULL, ID_A_RI bigInt Not Null, Code_FA bigInt Null , ID_SH bigInt Null , Code_KS bigInt Null ,Code_KH bigInt Null , BGN tinyint  NULL CONSTRAINT [DF_tmp_" & nTMP & "]  DEFAULT ((1))," & vbTab & "ID_Sys smallint NOT NULL, RowNumber smallint NOT NULL,ISBED tinyint NULL) "
        If E_Data.Open_Data(Meform, D_Faktor, Strsql) = False Then Return False

        Dim Start_Date_Sql As String = Replace(Start_Date, "'", "''")
        Dim End_Date_Sql As String = Replace(End_Date, "'", "''")
        Dim ST_Sql As String = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,ID_A_RI, BGN, ID_Sys, RowNumber,IsBed) "
        ' Covers rows of Noe_F 21 and Kinds TD and TZ. Each line's (Price_V + Price_S) × Num_F is
        ' cast to bigint and summed per Code_H_Baha account into Bed, and the same sums go to
        ' Code_H_MJ accounts in Bes.
        ST_Sql = ST_Sql & " Select Code_H_Baha ,Code_SF_Baha ,Null as Code_Pr ,Null as Code_Hz ,Sum(Cast((price_V+Price_S)* Num_F as bigint)) AS Bed, 0 AS Bes,'سند ريالي انبار', " & Code_RL & " ,1," & ID_SYS & ", 100 as ROWNUMBER,1"
        ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 21 OR Kind = 'TD' or Kind = 'TZ') Group By Code_H_Baha ,Code_SF_Baha"

        ST_Sql = ST_Sql & " Union ALL "
        ST_Sql = ST_Sql & " Select Code_H_MJ ,Code_SF_MJ ,Null as Code_Pr ,Null as Code_Hz ,0 AS Bed,Sum(Cast((price_V+Price_S)* Num_F as bigint)) AS Bes, 'سند ريالي انبار', " & Code_RL & " ,1," & ID_SYS & ", 101 as ROWNUMBER,1"
        ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 21 OR Kind = 'TD' or Kind = 'TZ') Group By Code_H_MJ ,Code_SF_MJ"
        ST_Sql = ST_Sql & " Union ALL "
        ' Noe_F 22 rows post the same way with the two sides swapped.
        ST_Sql = ST_Sql & " Select Code_H_Baha ,Code_SF_Baha ,Null as Code_Pr ,Null as Code_Hz , 0 AS Bed,Sum(Cast((price_V+Price_S)* Num_F as bigint)) AS Bes,'سند ريالي برگشت انبار', " & Code_RL & " ,1," & ID_SYS & ", 200 as ROWNUMBER,1"
        ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 22) Group By Code_H_Baha ,Code_SF_Baha"
        ST_Sql = ST_Sql & " Union ALL "
        ST_Sql = ST_Sql & " Select Code_H_MJ ,Code_SF_MJ ,Null as Code_Pr ,Null as Code_Hz ,Sum(Cast((price_V+Price_S)* Num_F as bigint)) AS Bed,0 AS Bes, 'سند ريالي برگشت انبار', " & Code_RL & " ,1," & ID_SYS & ", 201 as ROWNUMBER,1"
        ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 22) Group By Code_H_MJ ,Code_SF_MJ"

        If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
        ' Sum(Bed) − Sum(Bes) is read into a Long; exactly ±1 adds a one-unit row on the first
        ' Code_H_MJ group.
        Dim Sum_Sanad As Long = E_Data.Find_Data(Meform, "Select Sum(Bed)-Sum(Bes) From " & nTMP)
        Select Case Sum_Sanad
            Case -1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,ID_A_RI, BGN, ID_Sys, RowNumber,IsBed) "
                ST_Sql = ST_Sql & " Select TOP 1 Code_H_MJ ,Code_SF_MJ ,Null as Code_Pr ,Null as Code_Hz ,1 AS Bed,0 AS Bes, 'سند مغایرت ريالي انبار', " & Code_RL & " ,1," & ID_SYS & ", 201 as ROWNUMBER,1"
                ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 21 OR Noe_F = 22 OR Kind = 'TD' or Kind = 'TZ') Group By Code_H_MJ ,Code_SF_MJ"
                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
            Case 0
            Case 1
                'اگر سند در حال کنسل شدن اختلافی باشد
                ST_Sql = "INSERT INTO " & nTMP & "(Code_H, Code_SF ,Code_Pr ,Code_Hz ,Bed, Bes ,Sharh ,ID_A_RI, BGN, ID_Sys, RowNumber,IsBed) "
                ST_Sql = ST_Sql & " Select TOP 1 Code_H_MJ ,Code_SF_MJ ,Null as Code_Pr ,Null as Code_Hz ,0 AS Bed,1 AS Bes, 'سند مغایرت ريالي انبار', " & Code_RL & " ,1," & ID_SYS & ", 201 as ROWNUMBER,1"
                ST_Sql = ST_Sql & " From A_Mojody_List F Inner Join A_T_Kala K On F.Code_K = K.Code_K Inner Join A_T_Hesab H On K.Code_AT = H.Code_AT Where Date_F between '" & Start_Date_Sql & "' and '" & End_Date_Sql & "' And Code_An = " & Code_AN & vbTab & "And (Noe_F = 21 OR Noe_F = 22 OR Kind = 'TD' or Kind = 'TZ') Group By Code_H_MJ ,Code_SF_MJ"
                If E_Data.Sql_Command(Meform, ST_Sql) = False Then Exit Function
        End Select

        ' The document is dated End_Date and keyed on ID_A_RI = Code_RL.
        If Mdls_Sanad.MDL_HS_Auto_Sanad(Meform, Mdls_Sanad.Zen_Noe_Sanad.zARialy, nTMP, "ID_A_RI", Code_RL, End_Date, "سند انبار") = False Then Exit Function

        E_Data.Sql_Command(Meform, "dbo.Del_Filde '" & nTMP & "'")
        ' The result is that of the BGM update; the Del_Filde call just above is not checked.
        Return Mdl_A_Set_BGM(Meform, Code_AN, 10, Start_Date, End_Date)
    End Function
#End Region

#Region "Ab Pub"
    Public Function Mdl_A_Set_BGM(ByVal Meform As Windows.Forms.Form, ByVal Code_AN As Long, ByVal xBGM As Integer, ByVal Start_Date As String, ByVal End_Date As String) As Boolean
        Dim Start_Date_Sql As String = Replace(Start_Date, "'", "''")
        Dim End_Date_Sql As String = Replace(End_Date, "'", "''")
        ' All four updates run as one batch. A faktor is marked if any of its item lines uses the
        ' warehouse and its date is in range. Transfers are marked whether the warehouse is the
        ' source (Code_AN) or the destination (Code_AN2).
        Dim ST_Sql As String = "  Update A_Faktor Set BGM = " & xBGM & " Where Code_F In (Select Code_F From A_Faktor_Dtl Where Code_AN = " & Code_AN & ") AND Date_F  Between '" & Start_Date_Sql & "' AND '" & End_Date_Sql & "'"
        ST_Sql = ST_Sql & " Update A_Tolid  Set BGM = " & xBGM & " Where Code_AN = " & Code_AN & " AND Date_T  Between '" & Start_Date_Sql & "' AND '" & End_Date_Sql & "'"
        ST_Sql = ST_Sql & " Update A_Tabdil Set BGM = " & xBGM & " Where Code_AN = " & Code_AN & " AND Date_TB Between '" & Start_Date_Sql & "' AND '" & End_Date_Sql & "'"
        ST_Sql = ST_Sql & " Update A_Tabdil Set BGM = " & xBGM & " Where Code_AN2= " & Code_AN & " AND Date_TB Between '" & Start_Date_Sql & "' AND '" & End_Date_Sql & "'"

        Return E_Data.Sql_Command(Meform, ST_Sql)
    End Function

    Public Structure zn_Vahed
        Dim Index As Integer
        Dim Code_VH As Long
        Dim Name_Vh As String
        Dim is_Zarib As Boolean
        Dim Tolerans As Integer
        Dim Num_Vahed As Double

        ''' <summary>
        ''' Assigning Nothing gives each field its type's default: 0, False or a null string.
        ''' </summary>
        Public Sub Clear()
            Index = Nothing
            Code_VH = Nothing
            Name_Vh = Nothing
            is_Zarib = Nothing
            Tolerans = Nothing
            Num_Vahed = Nothing
        End Sub
    End Structure
    Public Sub MDL_A_FSetting()
        ' Reads through MdiMainForm rather than a caller's form; any Is_Mojody above 0 turns the
        ' flag on.
        If E_Data.Find_Data(MdiMainForm, "Select Is_Mojody From A_Setting") > 0 Then
            IS_A_Mojody_Manfi = True
        Else
            IS_A_Mojody_Manfi = False

        End If
    End Sub

    ''' <summary>
    '''  آیا بعد از ذخیره فاکتور این کالا از انبار 
    '''  کمتر از صفر می شود
    ''' </summary>
    Public Function Mdl_A_Mojodi(ByVal Meform As Windows.Forms.Form, ByVal Num_Kala As Double, ByVal Num_Mojodi As Double, ByVal Code_K As Long, ByVal Code_AN As Long, ByVal Code_Faktor As Long, ByVal Date_F As String, ByVal is_MsgBox As Boolean) As Boolean
        ' True means the save may go ahead. With negative stock allowed and is_MsgBox False, the
        ' check is skipped entirely.
        If IS_A_Mojody_Manfi = True Then
            If is_MsgBox = False Then Return True
        End If
        Dim A_Mojody As Decimal = E_Data.Find_Data(Meform, "Select dbo.A_Mojody(" & Code_K & "," & Code_AN & "," & Code_Faktor & ",'" & Replace(Date_F, "'", "''") & "')")
        ' Stock counts as short when it is below the sum of both quantities. Stock 8 with Num_Kala
        ' 5 and Num_Mojodi 4 needs 9, so the user is asked when negative stock is allowed and
        ' refused otherwise.
        If A_Mojody < (Num_Kala + Num_Mojodi) Then
            If IS_A_Mojody_Manfi = True Then
                If E_Error.MDL_MsgBox("موجودي كالاي " & Code_K & " شما در انبار كافي نمي باشد؛ ذخیره شود؟", 5, "موجودي كالا", 0) = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If

            Else
                E_Error.MDL_MsgBox("موجودي كالاي " & Code_K & " شما در انبار كافي نمي باشد", 2, "موجودي كالا", 0)
                Return False
            End If
        Else
            Return True
        End If

    End Function

    Public Function MDL_A_Price_Etebar(ByVal MeForm As System.Windows.Forms.Form, ByVal Code_H As String, ByVal Code_SF As Long, ByVal Code_Faktor As Long, ByVal Price_Kol As Double, ByRef Price_Etebar As Long, ByRef Price_Mande As Double) As Boolean
        ' The balance leaves out rows whose Code_FA is this faktor, so re-saving an edited faktor
        ' does not count its old amount twice.
        Dim Str_Sql As String = "Select isnull(Sum(Bed-Bes),0) from HS_SSanad Where Code_SF = " & Code_SF & " And Code_H = '" & Replace(Code_H, "'", "''") & "' and Code_FA <> " & Code_Faktor
        Price_Mande = E_Data.Find_Data(MeForm, Str_Sql)
        Price_Etebar = E_Data.Find_Data(MeForm, "Select Price_Etebar From H_Sarfasl Where Code_SF =" & Code_SF)
        ' A limit of 0 or less means no limit. Example: a limit of 10,000,000 with a balance of
        ' 7,000,000 and a faktor of 4,000,000 totals 11,000,000, so the result is False. Both
        ' ByRef values are filled either way.
        If Price_Etebar > 0 And (Price_Mande + Price_Kol) > Price_Etebar Then Return False Else Return True
    End Function

#End Region


End Module
