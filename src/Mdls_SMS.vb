''' <summary>
''' Defines two shared SMS template sources: account headings read from V_SMS_Sarfasl, and invoices
''' read from A_Faktor. MDL_SMS_Replace registers placeholder tokens on each source and maps them to
''' columns or SQL expressions. MDL_SMS_Set_List chooses which sources a form type offers, and
''' MDL_SMS_Send_Save passes that list with the message text to the main form's sender.
''' Find_SMS_Name looks up who owns a mobile number, and SMS_Contact opens the heading form for a
''' code.
''' </summary>
Module Mdls_SMS
    Public SMS_Sarfasl_ As New ESH.Public.Magic_SMS(1, "سرفصل", "V_SMS_Sarfasl", "Code_SF", System.Drawing.Color.Blue)
    Public SMS_Faktor_ As New ESH.Public.Magic_SMS(2, "فاکتور", "A_Faktor", "Code_F", System.Drawing.Color.Green)
    Public Sub MDL_SMS_Replace()
        SMS_Sarfasl_.Add("@CODE@", "Code_SF", "کد سرفصل", "")
        SMS_Sarfasl_.Add("@SARFASL@", "Name_SF", "عنوان سرفصل", "")
        SMS_Sarfasl_.Add("@NAME@", "Name_Kamel", "نام و نام خانوادگی", "")
        SMS_Sarfasl_.Add("@F_NAME@", "LName_SF", "نام", "")
        SMS_Sarfasl_.Add("@L_NAME@", "Fame_SF", "نام خانوادگی", "")
        SMS_Sarfasl_.Add("@COMPANY@", "Company_SF", "نام شرکت", "")
        SMS_Sarfasl_.Add("@TEL@", "Tel_SF", "تلفن", "")
        SMS_Sarfasl_.Add("@TEL2@", "Tel2_SF", "تلفن 2", "")
        SMS_Sarfasl_.Add("@FAX@", "Fax_SF", "فکس", "")
        SMS_Sarfasl_.Add("@ADD1@", "Add_1_SF", "آدرس محل کار", "")
        SMS_Sarfasl_.Add("@ADD2@", "Add_2_SF", "آدرس منزل", "")
        SMS_Sarfasl_.Add("@GROH@", "Name_H_SFG", "گروه", "")
        SMS_Sarfasl_.Add("@RASTE@", "Name_H_SFR", "رسته", "")
        SMS_Sarfasl_.Add("@ONVAN@", "SF_SMS_Noe", "عنوان", "")
        SMS_Sarfasl_.Add("@CODE_E@", "Serial_SF", "کد اقتصادی", "")
        SMS_Sarfasl_.Add("@CODE_P@", "Post_SF", "کد پستی", "")
        SMS_Sarfasl_.Add("@CODE_S@", "Sabt_SF", "شماره ثبت", "")
        SMS_Sarfasl_.Add("@CODE_M@", "Meli_SF", "کد ملی", "")
        ' @MANDE@ maps to a correlated subquery rather than a column. The balance is total debit
        ' minus total credit over the voucher lines of the current heading's Code_SF, counting
        ' only vouchers with BGN = 1 and BGM > 2.
        SMS_Sarfasl_.Add("@MANDE@", "(Select Sum(Bed) - Sum(Bes) From  dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S Where HS_Sanad.BGN = 1 And HS_Sanad.BGM > 2 And HS_SSanad.Code_SF = V_SMS_Sarfasl.code_SF)", "مانده حساب", " ")

        SMS_Faktor_.Add("@CODE_F@", "Code_F", "کد فاکتور", "")
        SMS_Faktor_.Add("@DATE_F@", "DATE_F", "تاریخ فاکتور", "")
        SMS_Faktor_.Add("@NAME_F@", "Name_F", "نام", "")
        SMS_Faktor_.Add("@TAVASOT@", "Tavasot", "توسط", "")
        SMS_Faktor_.Add("@PRICE_KOL@", "Price_Kol", "مبلغ فاکتور", "")
        SMS_Faktor_.Add("@TAKHFIF_F@", "Takhfif_F", "تخفیف", "")

    End Sub
    Public Function Find_SMS_Name(ByVal Mobile As String, ByRef xOnvan As String, ByRef xName As String, ByRef Code_SMS As Long, ByRef Noe_CRM As Integer) As String
        Dim xCode_SMS As Long = 0, xNoe_CRM As Integer = 0
        ' Single quotes in Mobile are doubled so it can sit inside the SQL string literal, while
        ' Code_SMS is concatenated as a number.
        Dim x As String = "Select * From dbo.FindSmsNumber(" & Code_SMS & ",'" & Replace(Mobile, "'", "''") & "')"
        Find_SMS_Name = ""
        Code_SMS = E_Data.Find_Dual_Data(MdiMainForm, x, xOnvan, Find_SMS_Name, Nothing, Nothing, Nothing, Nothing)
        If Code_SMS = 0 Then Code_SMS = xCode_SMS
        If Noe_CRM = 0 Then Noe_CRM = xNoe_CRM
        ' xName receives the same text that the function returns.
        xName = Find_SMS_Name
    End Function
    Public Function MDL_SMS_Set_List(ByVal Noe_Form As Integer) As ESH.Public.Magic_SMS()
        MDL_SMS_Set_List = Nothing

        ' Any form type other than 1 or 2 leaves the result as Nothing, and MDL_SMS_Send_Save
        ' passes that on to One_Send.
        Select Case Noe_Form
            Case 1
                ReDim MDL_SMS_Set_List(0)
                MDL_SMS_Set_List.SetValue(SMS_Sarfasl_, 0)

            Case 2
                ReDim MDL_SMS_Set_List(1)
                MDL_SMS_Set_List.SetValue(SMS_Sarfasl_, 0)
                MDL_SMS_Set_List.SetValue(SMS_Faktor_, 1)

        End Select
    End Function
    Public Sub SMS_Contact(ByVal cSMS As ESH.SMS.ZE_SMS, ByVal Code_SMS As Long)
        Dim xx As Object

        ' If the user lacks permission for Frm_H_Sarfasl, the sub jumps to its end and no form
        ' opens.
        If Not ESH_User.Mdl_User_FormS("Frm_H_Sarfasl", True) Then GoTo END_PRO

        xx = New Frm_H_Sarfasl_New

        MDL_Form_Load(MdiMainForm, xx, Code_SMS, Nothing, False, True)
END_PRO:
    End Sub
    Public Function MDL_SMS_Send_Save(ByVal MeForm As System.Windows.Forms.Form, ByVal Noe_Form As Integer, ByVal Code_CRM As Long, ByVal Mobile As String, ByVal Matn As String) As Boolean
        Dim X_SMS As ESH.Public.Magic_SMS()
        MDL_SMS_Send_Save = False
        X_SMS = MDL_SMS_Set_List(Noe_Form)
        ' Only for headings (type 1) is Mobile replaced by the stored Mobile_SF for Code_CRM;
        ' other types send to the number passed in.
        Select Case Noe_Form
            Case 1
                Mobile = E_Data.Find_Data(MeForm, "Select Mobile_SF From H_Sarfasl Where Code_SF =" & Code_CRM)
        End Select
        MdiMainForm.Z_SMS1.One_Send(MeForm, X_SMS, Code_CRM, Mobile, Matn, 0, 0, 0)
        ' True is returned once One_Send comes back, whatever it did.
        MDL_SMS_Send_Save = True

    End Function
End Module
