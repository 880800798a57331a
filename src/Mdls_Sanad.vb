Imports ESH.Public.User
Imports ESH.Public.Query
Imports ESH.Public.Basic
Imports ESH.Public.Base_Form
Imports ESH.Data
Imports ESH.Error.ESH_Base_Error


Public Module Mdls_Sanad

 Public HS_Sabt_Clipbord() As Object
 Public Tree_SQL_DFT As String
 Public HS_Sharh_Sabt As New AutoCompleteStringCollection
 Public HS_Sharh_Sanad As New AutoCompleteStringCollection
 ''' <summary>
 ''' Module-wide switch read by Mdl_Sabt_Edit: while False, any entry whose source is not zMaly is
 ''' refused for edit or delete; setting it True lifts that refusal for every caller at once.
 ''' </summary>
 Public is_SH_Edit_Auto_Sabt As Boolean = False

 ''' <summary>
 ''' Status codes stored in the BGM and BGN columns. Zero doubles as the "look it up" default in
 ''' Mdl_Sanad_Daem, MDL_HS_BGM counts anything below 10 (0, 1, 2) as not yet final, and
 ''' MDL_HS_SAVE_SANAD_AUTO always writes BGN as zn_Hs_Shakhsi (1), which is the BGN value the
 ''' ledger query in MDL_HS_G_Daftar filters on.
 ''' </summary>
 Public Enum Zen_Noe_Sanad_BGN
  zn_Hs_Ebtal = 0
  zn_Hs_Shakhsi = 1
  zn_Hs_Movaghat = 2
  zn_Hs_Ghatie = 10
  zn_Hs_Daem = 20
 End Enum
 ''' <summary>
 ''' Source codes written to the Source column of headers and entry lines; zMaly (90) is the only
 ''' source Mdl_Sabt_Edit always lets through, and the opening-balance row in MDL_HS_G_Daftar is
 ''' tagged with the literal 90.
 ''' </summary>
 Public Enum Zen_Noe_Sanad As Integer
  zKhazaneh = 10
  zAnbar = 30
  zARialy = 31
  zKhadamat = 40
  zHoghogh = 50
  zMaly = 90
 End Enum


 Public Enum Zen_Noe_Tree
  xHesab_Sarfasl = 0
  xHesab = 1
  xSarfasl = 2
 End Enum
 ''' <summary>
 ''' Report kinds handed to Frm_HS_Prv as Main_Noe, grouped by tens: trial balances by account, by
 ''' account plus heading and by heading, then ledgers, journals, and a single value at 50.
 ''' </summary>
 Public Enum Zen_Noe_HSG
  zn_HSG_Taraz_2H = 1
  zn_HSG_Taraz_4H = 2
  zn_HSG_Taraz_6H = 3
  zn_HSG_Taraz_8H = 4
  zn_HSG_Taraz_14H = 5
  zn_HSG_Taraz_30H = 6


  zn_HSG_Taraz_2HS = 10
  zn_HSG_Taraz_4HS = 11
  zn_HSG_Taraz_6HS = 12
  zn_HSG_Taraz_8HS = 13
  zn_HSG_Taraz_14HS = 14
  zn_HSG_Taraz_30HS = 15


  zn_HSG_TarazSF_2 = 20
  zn_HSG_TarazSF_4 = 21
  zn_HSG_TarazSF_6 = 22
  zn_HSG_TarazSF_8 = 23
  zn_HSG_TarazSF_14 = 24
  zn_HSG_TarazSF_30 = 25


  zn_HSG_Daftar_H = 30
  zn_HSG_Daftar_HS = 31
  zn_HSG_Daftar_SF = 32

  zn_HSG_Rozname = 40
  zn_HSG_Rozname_Mah = 41


  zn_HSG_Rozname_Kol = 42
  zn_HSG_Rozname_Kol_Mah = 43
  zn_HSG_Rozname_TAX = 44

  zn_HSG_Sod = 50
 End Enum

 ''' <summary>
 ''' Compares the date strings as text, so the inclusive range check only matches calendar order
 ''' when zDate and the period bounds share one fixed-width layout.
 ''' </summary>
 Public Function Mdl_Sanad_Date(ByVal zDate As String) As Boolean
  If zDate < Dore_S_Date Or zDate > Dore_E_Date Then
   Mdl_Sanad_Date = False
   E_Error.MDL_MsgBox("تاريخ انتخابي خارج از محدوده دوره مالي شما مي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Error, "خطاي تاريخ")
  Else
   Return True
  End If
 End Function

 ''' <summary>
 ''' Finds the header code of entry lines whose column Name_Fild equals the auto-document code;
 ''' Find_Data yielding 0 is taken as "no voucher exists".
 ''' </summary>
 Public Function Mdl_Sanad_Auto_Edit(ByVal meform As Form, ByVal Name_Fild As String, ByVal cCode_S_Auto As Long) As Boolean
  Dim Out_Code_S As Long
  Out_Code_S = E_Data.Find_Data(meform, "Select Code_S From HS_SSanad Where " & Name_Fild & " = " & cCode_S_Auto)
  If Out_Code_S = 0 Then Return False
 End Function
 ''' <summary>
 ''' Removes the entry lines produced by one auto document. The header code is read first because
 ''' the lines that point to it are gone after the delete; the header is then set back to
 ''' zn_Hs_Movaghat (2), and is dropped only when no lines remain. A failed line delete returns
 ''' False.
 ''' </summary>
 Public Function Mdl_Sanad_Auto_Delete(ByVal Meform As Form, ByVal Name_Fild As String, ByVal cCode_S_Auto As Long) As Boolean
  Dim Out_Code_S As Long
  Out_Code_S = E_Data.Find_Data(Meform, "Select Code_S From HS_SSanad Where " & Name_Fild & " = " & cCode_S_Auto)
  If Not E_Data.Sql_Command(Meform, "Delete From HS_SSanad Where " & Name_Fild & " = " & cCode_S_Auto) Then Exit Function
  E_Data.Sql_Command(Meform, "Update HS_Sanad Set BGM = " & Zen_Noe_Sanad_BGN.zn_Hs_Movaghat & " Where Code_S = " & Out_Code_S)
  ' A header may still carry lines from other sources, so it survives unless the recount is zero;
  ' the Out_Code_S <> 0 test keeps this from targeting header 0 when nothing matched.
  If Val(E_Data.Find_Data(Meform, "Select Code_S From HS_SSanad Where Code_S =" & Out_Code_S)) = 0 And Out_Code_S <> 0 Then
   E_Data.Sql_Command(Meform, "Delete From HS_Sanad Where Code_S = " & Out_Code_S)
  End If
  Return True
 End Function
 ''' <summary>
 ''' Returns True when the current user may not change the voucher, showing why. The checks run in
 ''' order: a stored level lower than the user's level value, then the same level but another
 ''' creator for a non-admin, then an open-lock row in HS_Open. A False result means every check
 ''' passed.
 ''' </summary>
 Public Function Mdl_Sanad_Level(ByVal Meform As Form, ByVal cCode_SD As Long) As Boolean
  Dim xCode_U As Long = 0
  Dim Z_Level_U As ZS_User_Levle
  ' Level_U comes back as the result, and the second selected column, Code_User, comes back
  ' through xCode_U.
  Z_Level_U = E_Data.Find_Dual_Data(Meform, "Select Level_U,Code_User From HS_Sanad Where Code_S =" & cCode_SD, xCode_U)
  If ESH_User.z_User.Level_User > Z_Level_U Then
   E_Error.MDL_MsgBox("اين سند طبقه بندي شده است و توسط شما قابل تغيير نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info, "سند حسابداري")
   Return True
  ElseIf xCode_U <> ESH_User.z_User.Code_User And ESH_User.z_User.Level_User = Z_Level_U And ESH_User.z_User.Level_User <> ZS_User_Levle.S_L_Admin Then
   E_Error.MDL_MsgBox("اين سند توسط کاربر دیگر صادر شده و توسط شما قابل تغيير نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info, "سند حسابداري")
   Return True
  ElseIf HS_Check_Sanad_Open(Meform, cCode_SD) Then
   E_Error.MDL_MsgBox("اين سند توسط کاربر دیگری در حال اصلاح می باشد و توسط شما قابل تغيير نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info, "سند حسابداري")
   Return True
  End If

 End Function
 ''' <summary>
 ''' چک میکند اگر سند دائمی شده باشد برمی گرداند که دائمی شده است
 ''' </summary>
 ''' <param name="cNoe">دائمی یا ابطال شده نوع را تعین میکنیم</param>
 ''' <param name="isMSG">اخطار رویت شود برای کاربر یا نه</param>
 ''' <remarks></remarks>
 Public Function Mdl_Sanad_Daem(ByVal MeForm As Form, Optional ByVal cCode_SD As Long = 0, Optional ByVal cNoe As Zen_Noe_Sanad_BGN = Zen_Noe_Sanad_BGN.zn_Hs_Ebtal, Optional isMSG As Boolean = True, Optional is_Check_Level As Boolean = False) As Boolean
  ' A zero code returns False without touching the database.
  If cCode_SD = 0 Then Exit Function
  If is_Check_Level Then
   ' When requested, a level block is reported as True, the same as a permanent voucher, so
   ' callers see one "locked" answer.
   If Mdl_Sanad_Level(MeForm, cCode_SD) = True Then Return True
  End If

  Dim nMsg
  ' Passing zn_Hs_Ebtal, explicitly or by default, makes the status come from BGM. Only zn_Hs_Daem
  ' then returns True; a stored Ebtal status picks its text but falls through to False.
  If cNoe = Zen_Noe_Sanad_BGN.zn_Hs_Ebtal Then cNoe = E_Data.Find_Data(MeForm, "Select BGM From HS_Sanad Where Code_S =" & cCode_SD)
  Select Case cNoe
   Case Zen_Noe_Sanad_BGN.zn_Hs_Daem
    nMsg = "دائمي"
   Case Zen_Noe_Sanad_BGN.zn_Hs_Ebtal
    nMsg = "ابطال"
  End Select

  If cNoe = Zen_Noe_Sanad_BGN.zn_Hs_Daem Then
   If isMSG = True Then E_Error.MDL_MsgBox("اين سند " & nMsg & " شده است و قابل تغيير نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info, "سند حسابداري")
   Return True
  End If
 End Function
 ''' <summary>
 ''' Opens the matching form 30 units below the caller's top, handing it the ledger view name plus
 ''' the heading and account codes.
 ''' </summary>
 Public Function Mdl_HS_G_Tatbigh(ByVal MeForm As Form, ByVal cCode_H As String, ByVal cCode_SF As Long, ByVal Name_View_Daftar As String) As Boolean
  Dim Ffrm
  Ffrm = New Frm_HS_Match
  Ffrm.Name_View_Daftar = Name_View_Daftar
  Ffrm.zTop = MeForm.Top + 30
  Call MDL_Form_Load(MeForm, Ffrm, cCode_SF, cCode_H)
 End Function
 ''' <summary>
 ''' True means the entry must not be changed. Entries from zMaly always pass, and others pass only
 ''' while is_SH_Edit_Auto_Sabt is set.
 ''' </summary>
 Public Function Mdl_Sabt_Edit(ByVal xSource As Zen_Noe_Sanad, Optional IsDelete As Boolean = False) As Boolean
  'chech_Sabt_
  Dim nMsg As String
  If IsDelete Then nMsg = "حذف" Else nMsg = "اصلاح"
  If Not is_SH_Edit_Auto_Sabt And Not xSource = Zen_Noe_Sanad.zMaly Then
   E_Error.MDL_MsgBox("اين ثبت به صورت خودكار ايجاد شده و قابل " & nMsg & " نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Error, "اخطار")
   Return True
  End If

 End Function
 ''' <summary>
 ''' True means stop. A zero match ID returns False with no prompt. A non-zero ID asks the user, and
 ''' only a Yes answer turns the result to False so the caller may go on.
 ''' </summary>
 Public Function Mdl_IS_Sabt_Mach(ByVal xID_Mach As Long, Optional IsDelete As Boolean = False) As Boolean
  'check Mach
  Dim nMsg As String
  If IsDelete Then nMsg = "حذف" Else nMsg = "اصلاح"
  Mdl_IS_Sabt_Mach = True
  If xID_Mach <> 0 Then
   If E_Error.MDL_MsgBox("اين ثبت آناليز تطبيقي شده است، مايل به " & nMsg & " آن هستيد؟" & vbCrLf & "با اين عمل تطبيق آن پاك خواهد شد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_QDanger, "اخطار") = MsgBoxResult.Yes Then Mdl_IS_Sabt_Mach = False
  Else
   Mdl_IS_Sabt_Mach = False
  End If
 End Function
 ''' <summary>
 ''' Detaches the entry lines before removing the HS_Mach row, so no line is left pointing at a
 ''' deleted match. The first failing statement ends the call with False.
 ''' </summary>
 Public Function Mdl_HS_Mach_Delete(ByVal Meform As Form, ByVal xID_Mach As Long) As Boolean
  xID_Mach = ESH_Public.Null_Load(xID_Mach)
  If Not E_Data.Sql_Command(Meform, "Update HS_SSanad Set ID_Mach=Null Where ID_Mach= " & xID_Mach) Then Exit Function
  If Not E_Data.Sql_Command(Meform, "Delete from HS_Mach Where ID_Mach=" & xID_Mach) Then Exit Function
  Return True
 End Function
 Public Function Mdl_Edit_Sabt(ByVal Meform As Form, ByVal zID_SS As Long, ByVal cCode_S As Long) As Boolean


  ' Gates run in the same order as for whole vouchers: permanent status first (status read from
  ' BGM because cNoe is left at its default), then the user-level and open-lock checks.
  If Mdl_Sanad_Daem(Meform, cCode_S) Then

  ElseIf Mdl_Sanad_Level(Meform, cCode_S) Then
  Else

   Dim Source

   Dim ID_Mach_Get
   ' Source is the first column, and ID_Mach arrives through ID_Mach_Get for the match prompt.
   Source = E_Data.Find_Dual_Data(Meform, "Select Source,ID_Mach From HS_SSanad Where ID_SS =" & zID_SS, ID_Mach_Get)
   If Mdl_IS_Sabt_Mach(ID_Mach_Get) Then
   End If


  End If
 End Function
 Public Function Mdl_Edit_Sanad(ByVal Meform As Form, ByVal cCode_S As Long, ByVal zID_SS As Long, Optional ByVal zTop As Long = 0) As Boolean
  ' Code 0 is the new-voucher path and needs the Sanad_New right; any other code needs Sanad_View.
  If cCode_S = 0 Then
   If Not ESH_User.z_User.Sanad_New Then
    E_Error.MDL_MsgBox("شما اجازه حذف  و اصلاح اسناد را ندارید")
    Exit Function
   End If
  Else
   If Not ESH_User.z_User.Sanad_View Then
    E_Error.MDL_MsgBox("شما اجازه مشاهده اسناد را ندارید")
    Exit Function
   End If
  End If
  ' The IS_Sanad_List setting picks the entry form: 0 opens Frm_HS_Sanad, any other value opens
  ' Frm_HS_Sanad_L. Both get the same codes, and a Yes dialog result gives True.
  If Val(E_Data.Find_Data(Meform, "Select IS_Sanad_List From HS_Setting")) = 0 Then
   Dim Sfrm As New Frm_HS_Sanad(cCode_S, zID_SS)
   If MDL_Form_Load(Meform, Sfrm, cCode_S, zID_SS) = Windows.Forms.DialogResult.Yes Then Return True
  Else
   Dim Sfrm_L As New Frm_HS_Sanad_L(cCode_S, zID_SS)
   If MDL_Form_Load(Meform, Sfrm_L, cCode_S, zID_SS) = Windows.Forms.DialogResult.Yes Then Return True
  End If
 End Function
 Public Function MDL_IS_Project(ByVal Meform As Form) As Boolean
  ' Any row at all in H_Project counts as project tracking being in use.
  If Val(E_Data.Find_Data(Meform, "Select Count(*) from H_Project")) = 0 Then Return False Else Return True
 End Function
 Public Function MDL_IS_Hazineh(ByVal Meform As Form) As Boolean
  If Val(E_Data.Find_Data(Meform, "Select Count(*) from H_Hazineh")) = 0 Then Return False Else Return True
 End Function

 ''' <summary>
 ''' Shows the wait indicator, configures a Frm_HS_Prv preview with the report SQL, kind and filter
 ''' text, and loads it with Name_TMP. The indicator is removed only after MDL_Form_Load returns.
 ''' </summary>
 Public Function Mdl_HS_G_Taraz(ByVal Meform As Form, ByVal zSql_Save_Report As String, ByVal Noe_Taraz As Zen_Noe_HSG, ByVal zCaption As String, Optional ByVal zTop As Long = 0, Optional ByVal zLeft As Long = 0, Optional ByVal Print_Filter_String As String = Nothing, Optional ByVal Name_TMP As String = Nothing, Optional IS_Gardesh As Boolean = False, Optional IS_Mandeh As Boolean = False, Optional IS_Inner As Boolean = True, _
Optional IS_PR As Boolean = False, Optional IS_HZ As Boolean = False, Optional ByVal SQL_Formula_Code_H As String = Nothing, Optional Code_Sath As Integer = -1) As Boolean

  ESH_Public.Mdl_Wait(Meform, "لطفا چند لحظه صبر كنيد...")
  Dim Ffrm

  Ffrm = New Frm_HS_Prv(IS_Gardesh, IS_Mandeh, IS_Inner, IS_PR, IS_HZ, SQL_Formula_Code_H)
  Ffrm.zTop = zTop
  Ffrm.zLeft = zLeft
  Ffrm.text = zCaption
  Ffrm.SQL_Report = zSql_Save_Report
  Ffrm.Main_Noe = Noe_Taraz
  Ffrm.Print_Filter_String = Print_Filter_String
  Ffrm.Code_Sath = Code_Sath


  Call MDL_Form_Load(Meform, Ffrm, Nothing, Name_TMP, False)
  ESH_Public.Mdl_Wait_Remove(Meform)
 End Function
 ''' <summary>
 ''' Builds a temporary view holding one opening-balance row unioned with the ledger rows, shows it
 ''' in Frm_HS_Prv, then drops it. A zSql_Daftar that starts with "XT" reads rows from the
 ''' per-session Tmp_HS_Trz_SS_ table, with the rest of the string used as a filter. Otherwise the
 ''' rows come from HS_Sanad joined to HS_SSanad, and the optional code or date range decides which
 ''' earlier rows form the opening balance.
 ''' </summary>
 Public Function MDL_HS_G_Daftar(ByVal Meform As Form, ByVal zSql_Daftar As String, ByVal Noe_Daftar As Mdls_Sanad.Zen_Noe_HSG, ByVal zCaption As String, ByVal cCode_H As String, ByVal cCode_SF As Long, Optional ByVal zTop As Long = 0, Optional ByVal zLeft As Long = 0, Optional ByVal SQL_Formula_Custome As String = Nothing, Optional ByVal SQL_Code_S_1 As Long = 0, Optional ByVal SQL_Code_S_2 As Long = 0, Optional ByVal SQL_Date_S1 As String = Nothing, Optional ByVal SQL_Date_S2 As String = Nothing, Optional ByVal zzName_Hesab_C As String = "", Optional IS_Gardesh As Boolean = False, Optional IS_Mandeh As Boolean = False, Optional IS_Inner As Boolean = True, Optional IS_PR As Boolean = False, Optional IS_HZ As Boolean = False) As Boolean
  Dim Name_View_Daftar, SqlSSanad As String
  Dim SqlDar_Sanad, Sql_S1, Sql_S2, Sql_S3, SqlSanad, Full_SqlDarSanad As String
  Dim Out_Sum_Tmp, Out_Sum_XT, xt_Bed, Xt_Bes As Double
  SqlDar_Sanad = "" : Sql_S1 = "" : Sql_S2 = "" : Sql_S3 = ""
  Randomize()
  ' Rnd() * 100 is rounded into a Long, giving a suffix from 0 to 100, for example "
  ' Tmp_HS_Daftar_<ID_SYS_TMP>_37". The Del_Filde call below clears any view already left under
  ' that name.
  Dim zRnd As Long = (Rnd() * 100)
  Name_View_Daftar = " Tmp_HS_Daftar_" & ID_SYS_TMP & "_" & zRnd

  If Mid(zSql_Daftar, 1, 2) = "XT" Then
   Full_SqlDarSanad = " Select ROW_NUMBER() OVER(ORDER BY Date_S,Code_S,ID_SS) as 'Radif' ,Code_S, Date_S, sharh,Bed,Bes,0 as Mande,'' as Tashkhis,ID_SS,Code_H,Code_SF,Code_Pr,Code_Hz,Source,ID_Mach,BGM From Tmp_HS_Trz_SS_" & ID_SYS_TMP & " Where ID_SS > 0 " & Mid(zSql_Daftar, 3)
   ' The opening balance is the net of the "X" table under the same filter. When it equals the net
   ' of the listed rows, for example 500 and 500, it becomes 0. If they differ, for example 800
   ' against 500, the full 800 is kept as the opening.
   Out_Sum_Tmp = Val(E_Data.Find_Data(Meform, "Select Sum(Bed) - Sum(Bes) From Tmp_HS_Trz_SS_" & ID_SYS_TMP & "X Where ID_SS > 0 " & Mid(zSql_Daftar, 3)))
   Out_Sum_XT = E_Data.Find_Dual_Data(Meform, "With nDaftar as (" & Full_SqlDarSanad & ") Select Sum(Bed) - Sum(Bes) From nDaftar")
   If Out_Sum_Tmp = Out_Sum_XT Then Out_Sum_Tmp = 0
  Else

   ' The code range applies only when an upper bound is given. Sql_S2 then selects vouchers before
   ' the lower bound for the opening sum.
   If SQL_Code_S_2 > 0 Then
    SqlDar_Sanad = "AND HS_Sanad.Code_S Between " & SQL_Code_S_1 & " AND " & SQL_Code_S_2 & " "
    Sql_S2 = "AND HS_Sanad.Code_S < " & SQL_Code_S_1
   End If
   ' Quotes in the dates are doubled before being embedded. When both a code range and a date
   ' range are given, the opening sum needs rows that are before both bounds, since the clauses
   ' are ANDed.
   If SQL_Date_S1 <> Nothing Then Sql_S1 = " AND HS_Sanad.Date_S Between '" & Replace(SQL_Date_S1, "'", "''") & "' AND '" & Replace(SQL_Date_S2, "'", "''") & "' " : Sql_S3 = " AND HS_Sanad.Date_S < '" & Replace(SQL_Date_S1, "'", "''") & "' "

   Full_SqlDarSanad = " Select ROW_NUMBER() OVER(ORDER BY Date_S,HS_SSanad.Code_S,ID_SS)+1 as 'Radif',HS_SSanad.Code_S, Date_S, sharh,Bed,Bes,0 as Mande,'' as Tashkhis,ID_SS,HS_SSanad.Code_H,HS_SSanad.Code_SF,Code_Pr,Code_Hz,HS_SSanad.Source,ID_Mach,HS_Sanad.BGM " & _
           "FROM dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S " & SQL_Formula_Custome & " Where HS_Sanad.BGN = 1 " & zSql_Daftar & SqlDar_Sanad & Sql_S1
   ' With no lower bound of either kind, Out_Sum_Tmp stays 0 and the opening row shows zeros.
   If Sql_S2 & Sql_S3 <> "" Then Out_Sum_Tmp = Val(E_Data.Find_Data(Meform, "Select Sum(Bed) - Sum(Bes) From  dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S " & SQL_Formula_Custome & " Where HS_Sanad.BGN = 1 " & zSql_Daftar & Sql_S2 & Sql_S3))
  End If
  ' The sign chooses the side, so -250 becomes Bes 250 and Bed 0. A zero net leaves both at their
  ' initial 0.
  Select Case Out_Sum_Tmp
   Case Is > 0
    xt_Bed = Math.Abs(Out_Sum_Tmp)
    Xt_Bes = 0
   Case Is < 0
    Xt_Bes = Math.Abs(Out_Sum_Tmp)
    xt_Bed = 0
  End Select
  If Not E_Data.Sql_Command(Meform, " Del_Filde " & Name_View_Daftar) Then Exit Function

  ' The literal row must match Full_SqlDarSanad column for column in count and order for the UNION
  ' to work. Its Mande is |Bed - Bes|, and BGM 200 with Source 90 mark it apart from real entries.
  SqlSSanad = "Select 0 as 'radif', 0 as Code_S, '' as Date_S, 'مانده از قبل' as Sharh," & xt_Bed & " as  Bed ," & Xt_Bes & " as  Bes " & _
       ",cast(" & Math.Abs(xt_Bed - Xt_Bes) & " as bigint)as Mande,'' as Tashkhis " & _
       ",0 as ID_SS,'' as Code_H,NULL as Code_SF,Null as Code_Pr,Null as Code_Hz,90 as Source,0 as ID_Mach,200 as BGM "
  SqlSanad = " Create View " & Name_View_Daftar & " AS " & SqlSSanad & " Union " & Full_SqlDarSanad
  If Not E_Data.Sql_Command(Meform, SqlSanad) Then Exit Function


  ' Without a caller-supplied name, the account name is built by H_Name_Hesab with " / " between
  ' parts, after stripping quotes from the code.
  If zzName_Hesab_C = Nothing And cCode_H <> Nothing Then
   zzName_Hesab_C = E_Data.Find_Data(Meform, "Select dbo.H_Name_Hesab('" & cCode_H.Replace("'", "") & "',' / ')")
  End If

  ESH_Public.Mdl_Wait(Meform, "لطفا چند لحظه صبر كنيد...")


  ' The preview form is disposed once MDL_Form_Load returns, and only after that are the view and
  ' temp table dropped.
  Using Dfrm = New Frm_HS_Prv(IS_Gardesh, IS_Mandeh, IS_Inner, IS_PR, IS_HZ, Nothing)
   Dfrm.zTop = zTop
   Dfrm.zLeft = zLeft
   Dfrm.Text = zCaption
   Dfrm.SQL_Report = ""
   Dfrm.Name_View_Daftar = Name_View_Daftar
   Dfrm.Main_Noe = Noe_Daftar
   Dfrm.zzName_Hesab_C = zzName_Hesab_C
   If cCode_H <> Nothing Then
    Dfrm.zzCode_H = cCode_H.Replace("'", "")
   End If
   Call MDL_Form_Load(Meform, Dfrm, Nothing, Nothing, False)
  End Using

  If Not E_Data.Sql_Command(Meform, " Del_Filde " & Name_View_Daftar) Then Exit Function
  ESH_Public.Mdl_Wait_Remove(Meform)
  ' Tmp_HS_HC_ is cleared only in the non-XT mode.
  If Mid(zSql_Daftar, 1, 2) <> "XT" Then
   If Not E_Data.Sql_Command(Meform, " Del_Filde Tmp_HS_HC_" & ID_SYS_TMP) Then Exit Function
  End If
 End Function

 ''' <summary>
 ''' Looks up any header already tied to this auto document, passes it with all source details into
 ''' Frm_HS_Auto, and returns True once the form is built. The form is disposed when the Using block
 ''' ends.
 ''' </summary>
 Public Function MDL_HS_Auto_Sanad(ByVal Meform As Form, ByVal cNoe_Sanad As Zen_Noe_Sanad, ByVal Name_Table As String, ByVal Name_Filde As String, ByVal Code_Auto As Long, ByVal Date_Sanad As String, ByVal Sharh_Sanad As String, Optional ByVal IS_Noe_Form As Boolean = False, Optional ByVal HS_Code_Shobe As Long = 0) As Boolean
  Dim Code_SXX As Long

  Code_SXX = E_Data.Find_Data(Meform, "Select Code_S from HS_SSanad Where " & Name_Filde & " = " & Code_Auto)
  Dim outCode_S As Long

  Using fAuto = New Frm_HS_Auto(cNoe_Sanad, Code_SXX, Name_Table, Name_Filde, Code_Auto, Date_Sanad, Sharh_Sanad, IS_Noe_Form, outCode_S, False, HS_Code_Shobe)
   Return True
  End Using

 End Function

 ''' <summary>
 ''' Renumbers every voucher as its position in date-then-code order, after a confirmation prompt
 ''' and a log entry.
 ''' </summary>
 Public Function MDL_HS_Sort(ByVal Meform As Form) As Boolean
  Dim MyDSX As New DataSet
  If E_Error.MDL_MsgBox("با مرتب سازي اسناد ممكن است شماره اسناد شما تغيير كند آيا مايل به ادامه هستيد؟", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_QDanger, "مرتب سازي اسناد") <> MsgBoxResult.Yes Then Exit Function
  ESH_Public.User_Log(ZS_User_Log.LU_Sanad, , "مرتب سازي اسناد")
  ' Refuses the whole sort if any permanent voucher would move, for example a zn_Hs_Daem voucher
  ' coded 5 that sits fourth in order. Permanent vouchers must already match their position.
  If Val(E_Data.Find_Data(Meform, "WITH HS_Sanad2 AS(SELECT Code_S, ROW_NUMBER() OVER (ORDER BY Date_S,Code_S) AS 'RowNumber',BGM FROM HS_Sanad ) Select Code_S From HS_Sanad2 Where Code_S <> RowNumber And BGM = " & Zen_Noe_Sanad_BGN.zn_Hs_Daem)) > 0 Then
   E_Error.MDL_MsgBox("شما داراي سند دائمي مرتب نشده مي باشيد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info)
   Exit Function
  End If
  ' Updating through the CTE writes RowNumber back into HS_Sanad.Code_S for every row in one
  ' statement.
  If Not E_Data.Sql_Command(Meform, "WITH HS_Sanad2 AS(SELECT Code_S, ROW_NUMBER() OVER (ORDER BY Date_S,Code_S) AS 'RowNumber' FROM HS_Sanad ) Update HS_Sanad2 Set Code_S = RowNumber") Then Exit Function
  E_Error.MDL_MsgBox("مرتب سازی با موفقیت انجام شد")
  Return True
 End Function

 ''' <summary>
 ''' Fills one DataSet with two tables for the HS_S_SA report: the entry lines, and per-voucher
 ''' totals. Both apply SQL_String after a non-empty Sharh_S condition, so it must start with AND or
 ''' be empty.
 ''' </summary>
 Public Function MDL_HS_Print_Sanad(ByVal Meform As Form, ByVal SQL_String As String) As Boolean
  Dim xTable_name As String
  Dim Dsx As New DataSet
  Dim xTable As String = ""
  Dim Daxx As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
  ' left(Code_H, H_Sath(0).Len_Sath) cuts the code to its first level; with a length of 2,
  ' "110203" gives "11".
  If Not E_Data.Open_Data(Meform, Dsx, "Select ROW_NUMBER() OVER (ORDER BY HS_SSanad.Code_S,ID_SS) AS 'رديف',ID_SS as [كد ثبت], HS_SSanad.Code_S as [كد سند], Code_H as [كد حساب],left(Code_H," & H_Sath(0).Len_Sath & ") as [كد کل],Code_Sf as [كد سرفصل], Bed  as [بدهكار], Bes  as [بستانكار],Sharh as [شرح ثبت],Code_Pr as [كد پروژه],Code_Hz as [كد مركز هزينه],Code_ZHS as [شماره برگه],Date_ZHS as [تاریخ برگه],SN_ZHS as [سریال برگه] 
            From HS_SSanad INNER JOIN HS_Sanad As S ON HS_SSanad.Code_S = S.Code_S Where Sharh_S  <> '' " & SQL_String & " Order by HS_SSanad.Code_S,ID_SS", , "ثبتهاي سند") Then Exit Function

  xTable = "HS_S_SA"

  E_Data.Open_Data(Meform, Dsx, "Select S.Code_S as [كد سند], S.Date_S as [تاريخ سند], S.Sharh_S as [شرح سند], SUM(SS.Bed)  as [جمع بدهكار], SUM(SS.Bes)  as [جمع بستانكار], dbo.HS_Noe_Sanad(S.BGM) as [وضعيت], dbo.HS_Noe_Send(S.Source) as [منبع], dbo.HS_Noe_Level(S.Level_U) as [سطح كاربر],S.Code_User as [کد کاربر] 
            ,S.Date_Update as [تاریخ آخرین تغییرات]
            FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S Where Sharh_S  <> '' " & SQL_String & " GROUP BY S.Code_S, S.Date_S, S.Sharh_S, S.BGM, S.Source, S.Level_U,S.Code_User,S.Date_Update ", , "سند")

  Return Mdl_Reprot_Load(Meform, Dsx, xTable, "سند حسابداري")
 End Function


 ''' <summary>
 ''' Counts rows with BGM below 10 (status 0, 1 or 2) in HS_Sanad or in a named report table. It
 ''' returns a notice text with the count, or an empty string when there are none.
 ''' </summary>
 Public Function MDL_HS_BGM(ByVal Meform As Form, Optional ByVal Name_tmp_G_Report As String = "HS_Sanad") As String
  Dim NX As Long
  MDL_HS_BGM = ""
  NX = E_Data.Find_Data(Meform, " Select Count(BGM) From " & Name_tmp_G_Report & " Where BGM < 10")
  If NX > 0 Then MDL_HS_BGM = "تعداد " & NX & " عدد سند قطعي نشده داريد"

 End Function
 Public Function MDL_HS_SAVE_SANAD_AUTO(ByVal Meform As Form, ByVal NoeSanad As Zen_Noe_Sanad_BGN, ByVal Code_Sanad As Long _
                       , ByVal Code_S_G As Long, ByVal Date_Sanad As String, ByVal Sharh_Sanad As String, ByVal Level_User_Sanad As Integer, ByVal Code_Auto As Long, ByVal cNoe_Sanad As Long _
                       , ByVal TableFilde As String, ByVal TableName As String, ByVal HS_Code_Shobe As Long) As Boolean

  Dim SQL_Sanad_Mater, SQL_Sanad_Ghalb As String
  SQL_Sanad_Mater = ""
  SQL_Sanad_Ghalb = ""
  Dim SqlS As String = Nothing
  ' An unknown code gets a full insert. For an existing header only BGM, Code_User, Date_Update
  ' and Code_Shobe change, and Date_S and Sharh_S stay as stored.
  If Val(E_Data.Find_Data(Meform, "Select Code_S From HS_Sanad Where Code_S = " & Code_Sanad)) = 0 Then
   SqlS = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys,Code_Shobe) "
   SqlS += " VALUES(@Code_S,@Date_S,@Sharh_S,@Code_User,@BGN,@BGM,@Source,@Level_U,@ID_Sys,@HS_Code_Shobe) "
  Else
   SqlS = "Update HS_Sanad Set BGM = @BGM,Code_User=@Code_User,Date_Update=Getdate(),Code_Shobe=@HS_Code_Shobe  Where Code_S =@STID"
  End If
  Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
  KP.Add("@STID", SqlDbType.Int, Code_Sanad)
  KP.Add("@Code_S", SqlDbType.Int, Code_Sanad)
  KP.Add("@Date_S", SqlDbType.VarChar, Date_Sanad)
  KP.Add("@Sharh_S", SqlDbType.VarChar, Sharh_Sanad)
  KP.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
  KP.Add("@BGN", SqlDbType.Int, Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi)
  KP.Add("@BGM", SqlDbType.Int, NoeSanad)
  KP.Add("@Source", SqlDbType.Int, cNoe_Sanad)
  KP.Add("@Level_U", SqlDbType.Int, Level_User_Sanad)
  KP.Add("@ID_Sys", SqlDbType.Int, ID_SYS)
  KP.Add("@HS_Code_Shobe", SqlDbType.Int, HS_Code_Shobe, True)


  If Not E_Data.Begin_Transaction("SNA" & ID_SYS_TMP) Then
   Exit Function
  End If
  If E_Data.ExecuteNonquery(Meform, SqlS, CommandType.Text, KP.Params) Then
   SQL_Sanad_Mater = "Delete From HS_SSanad Where " & TableFilde & " = " & Code_Auto
   ' Lines take the header code and cNoe_Sanad as Source, descriptions are cut to 200 characters,
   ' BGN is copied from the source table, and lines are ordered by IsBed and then Code_H.
   SQL_Sanad_Ghalb = "INSERT INTO HS_SSanad (Code_S, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Source, ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI, BGN) " & "Select " & Code_Sanad & ", Code_H, Code_SF, left(Sharh,200), Bed, Bes, Code_Pr, Code_Hz, " & cNoe_Sanad & ", ID_SH, Code_FA, Code_KS,Code_KH,ID_A_RI, BGN " & "From " & TableName & " Order By IsBed,Code_H"
   ' Delete and insert go as one batch, so a failure rolls back both together with the header
   ' write.
   If Not E_Data.Sql_Command(Meform, SQL_Sanad_Mater & vbCrLf & SQL_Sanad_Ghalb) Then
    E_Data.RollBack_Transaction(Meform, "SNA" & ID_SYS_TMP)
    Return False
    Exit Function
   End If
   ' A different non-zero Code_S_G header is removed only when it has no lines left, so headers
   ' still shared with other sources stay.
   If Code_S_G <> Code_Sanad And Code_S_G <> 0 Then
    If Val(E_Data.Find_Data(Meform, "Select Code_S From HS_SSanad Where Code_S =" & Code_S_G)) = 0 Then
     E_Data.Sql_Command(Meform, "Delete From HS_Sanad Where Code_S = " & Code_S_G)
    End If
   End If
   E_Data.Commit_Transaction("SNA" & ID_SYS_TMP)
   ESH_Public.User_Log(ZS_User_Log.LU_Sanad, Code_Sanad, Meform.Text & " " & Code_Auto)
   Mdl_HS_SAVE_SANAD_AUTO = True
   Exit Function
  End If
  ' Reached only when the header statement fails.
  E_Data.RollBack_Transaction(Meform, "SNA" & ID_SYS_TMP)

  Mdl_HS_SAVE_SANAD_AUTO = False

 End Function

 Public Function HS_Check_Sanad_Open(ByVal MeForm As Form, ByVal Code_Sanad As Long) As Boolean
  ' Any HS_Open row for the code counts as open, regardless of which user wrote it.
  If Val(E_Data.Find_Data(MeForm, "Select Code_S From HS_Open Where Code_S = " & Code_Sanad)) > 0 Then Return True Else Return False
 End Function

 ''' <summary>
 ''' Marks the voucher as being edited by the current user, and Mdl_Sanad_Level's lock check reads
 ''' this row. It should be paired with HS_Sanad_Close.
 ''' </summary>
 Public Sub HS_Sanad_Open(ByVal MeForm As Form, ByVal Code_Sanad As Long)
  Call E_Data.Sql_Command(MeForm, "Insert into HS_Open (Code_S,Code_User) values (" & Code_Sanad & "," & ESH_User.z_User.Code_User & ")", True)
 End Sub
 Public Sub HS_Sanad_Close(ByVal MeForm As Form, ByVal Code_Sanad As Long)
  ' Removes only the current user's lock row, so locks held by other users stay in place.
  Call E_Data.Sql_Command(MeForm, "Delete From HS_Open Where Code_S = " & Code_Sanad & " AND Code_User =" & ESH_User.z_User.Code_User, True)
 End Sub

End Module
