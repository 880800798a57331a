' Gathers shared helpers for one kind of document, whose header sits in K_Sanad and whose lines
' sit in K_SSanad. The helpers open its dialogs, send SMS notices to the account holders on its
' lines, and save it through a list of SQL commands in one transaction. After saving, they copy
' its lines into a temporary table that MDL_HS_Auto_Sanad turns into a ledger document. State
' passes between callers and forms through module-level fields: the K_Sabt record, the two
' autocomplete collections and K_Date_TG. K_Sanad_Save_Trans commits before it calls MDL_K_Sanad,
' so the copy reads the lines the commands just wrote.
Option Explicit On
Imports System.Windows.Forms
Module mdls_Khazaneh

#Region "Public Structure"

    ''' <summary>
    ''' One manual entry line, held in the shared K_Sabt field so the entry dialog and its callers
    ''' work on the same values.
    ''' </summary>
    Structure z_K_Sabt
        Dim ID As Long
        Dim Code_H As String
        Dim Sarfasl As Long
        Dim Price As Double
        Dim Sharh As String
        Dim Peoject As Long
        Dim Hazine As Long
        ''' <summary>
        ''' Assigning Nothing resets each numeric field to 0 and each string field to Nothing, so
        ''' the record holds no values from an earlier entry.
        ''' </summary>
        Public Sub Clear()
            ID = Nothing
            Code_H = Nothing
            Sarfasl = Nothing
            Price = Nothing
            Sharh = Nothing
            Peoject = Nothing
            Hazine = Nothing
        End Sub
    End Structure

#End Region

#Region "Api Function"

    ''' <summary>
    ''' Both collections are filled once, from the same query, in MDL_K_Load_Sharhs; that method
    ''' binds K_Sharh_Sanad to text boxes.
    ''' </summary>
    Public K_Sharh_Sabt As New AutoCompleteStringCollection
    Public K_Sharh_Sanad As New AutoCompleteStringCollection
    Public K_Sabt As z_K_Sabt
    ''' <summary>
    ''' فرم ثبت دستي باهگردان خزانه را  لود مي کند 
    ''' </summary>
    ''' <param name="Meform">فرم اين فرم</param>
    Public Function MDL_K_Sabt(ByVal Meform As Form, ByVal cIS_New As Boolean, Optional ByVal tmp_Price As Double = 0, Optional ByVal tmp_Matn As String = "") As Boolean

        Dim mResult As Boolean = False

        ' The record is reset only for a new entry; for an edit it keeps whatever the caller
        ' stored there beforehand.
        If cIS_New Then K_Sabt.Clear()
        ' The form is held As Object, so the property assignments below are late-bound and a
        ' misspelt member fails only at run time.
        Dim frm As Object = New Frm_K_Sabt_New
        frm.Meform = MeForm
        frm.isNew = cIS_New
        frm.tmp_Price = tmp_Price
        frm.tmp_Matn = tmp_Matn
        ' The result is True only when the dialog closes with Yes; every other result falls
        ' through to the Boolean default of False.
        If frm.ShowDialog(Meform) = DialogResult.Yes Then
            mResult = True
        End If

        If mResult Then
            Return True
        End If

    End Function


    '====================================( Mdl_K_SMS )==================================
    '=== Kind     : Function - SMA                                                     ===
    '=== Task     : اگر کاربر تنظیمات پیامکی داشته باشد اجزای پیام را پر کرده و اجرا   ===
    '===                  میشود                                                        ===
    '=== Id       : 0.00.00                                                            ===
    '=== modified : 89/06/30                                                           ===
    '==================================================================================
    Public Function Mdl_K_SMS( _
                             ByVal Meform As Form, _
                             ByVal cNoe_Form As String, _
                             ByVal Code_KS As Long, _
                             ByVal Code_Check As Long, _
                             ByVal Date_Check As String) _
                                        As Boolean

        Dim Prs_sms As Integer
        Dim Mobile_SF As String = Nothing
        Dim LName_SF As String = Nothing
        Dim _FName_SF As String = Nothing
        Dim _Matn_SMS As String = ""
        Dim Matn_SMS1 As String = ""
        Dim Matn_SMS2 As String = ""
        Dim Matn_SMS3 As String = ""
        Dim vMtn_SMS As String = ""
        Dim Mande As Double
        Dim Chek_Noe As String = Nothing
        Dim Chek_Status As String = Nothing
        Dim tmp_Price As Double
        Dim tmp_FaceName As String = Nothing
        Dim Code_SF As Long

        ' No message is built or sent unless Mdl_User_SMS(False) returns True.
        If ESH_User.Mdl_User_SMS(False) = False Then
            Exit Function
        Else
            Dim DS_HS_Sarfasl As New DataSet
            ' Returns one row per distinct holder and line amount for the document's lines,
            ' limited to mobiles longer than seven characters. Because Bed + Bes is selected, a
            ' holder with lines of 500 and 700 gets two rows and so two messages. Column 7 is a
            ' subquery, Sum(Bed) - Sum(Bes), over that holder's ledger lines with BGN = 1 and BGM
            ' > 2.
            If E_Data.Open_Data(Meform, DS_HS_Sarfasl, "Select Distinct Mobile_SF,SF_SMS_Noe,SF_SMS_Name,LName_SF + ' ' +  Fame_SF ,Company_SF,Bed + Bes,H_Sarfasl.Code_SF,(Select Sum(Bed) - Sum(Bes) From  dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S Where HS_Sanad.BGN = 1 And HS_Sanad.BGM > 2 And HS_SSanad.Code_SF = H_Sarfasl.Code_SF) From H_Sarfasl Inner Join K_SSanad On K_SSanad.Code_SF = H_Sarfasl.Code_SF Where len(Mobile_SF) > 7 And  Mobile_SF <> '' And Code_KS = " & Code_KS) = True Then
                With DS_HS_Sarfasl.Tables(0)
                    If .Rows.Count = 0 Then
                        Exit Function
                    Else
                        For i As Integer = 0 To .Rows.Count - 1

                            Mobile_SF = .Rows(i)(0).ToString
                            ' Column 1 is the holder's SMS setting, read with Val, so a null or
                            ' non-numeric value becomes 0 and is skipped below.
                            Prs_sms = Val(ESH_Public.Null_Load(.Rows(i)(1)))
                            LName_SF = CStr(ESH_Public.Null_Load(.Rows(i)(2)))
                            _FName_SF = .Rows(i)(3).ToString
                            tmp_FaceName = .Rows(i)(4).ToString
                            tmp_Price = CDbl(.Rows(i)(5).ToString)
                            Code_SF = CLng(.Rows(i)(6).ToString)
                            ' The holder's balance, as the program's other messages take it.
                            Mande = Val(ESH_Public.Null_Load(.Rows(i)(7)))

                            ' Setting values 0 and 3 mean no message for this holder; the loop
                            ' moves on to the next row.
                            If Prs_sms = 0 Or Prs_sms = 3 Then Continue For
                            ' When the salutation in column 2 equals the fixed text tested here,
                            ' the company name from column 4 replaces the person's full name.
                            If LName_SF = "مدیریت محترم" Then _FName_SF = tmp_FaceName

                            ' The form code is upper-cased first, so "cs" and "CS" select the same
                            ' wording. CB and VB produce identical text.
                            Select Case UCase(cNoe_Form)

                                Case "CS" 'چک صادر شد
                                    Chek_Noe = "طی چک"
                                    Chek_Status = "صادر شد"
                                Case "PN" 'نقداً پرداخت کرد
                                    Chek_Noe = "نقداً طی رسید"
                                    Chek_Status = "پرداخت شد"
                                Case "DN" 'نقداً دریافت کرد
                                    Chek_Noe = "نقداً طی رسید"
                                    Chek_Status = "دریافت شد"
                                Case "CV" 'چک دریافت شده
                                    Chek_Noe = "طی چک"
                                    Chek_Status = "دریافت شد"
                                Case "VR"
                                    Chek_Noe = "طی فیش"
                                    Chek_Status = "دریافت شد"
                                Case "CB" 'چک برگشت شده
                                    Chek_Noe = "طی چک"
                                    Chek_Status = "برگشت شد"
                                Case "VB" 'چک برگشت شده
                                    Chek_Noe = "طی چک"
                                    Chek_Status = "برگشت شد"
                                Case "VN" 'چک پرداخت شده
                                    Chek_Noe = "طی چک"
                                    Chek_Status = "پرداخت شد"
                                Case Else
                                    ' An unrecognised code leaves the loop altogether, so no
                                    ' message is sent for this row or for any row after it.
                                    Exit For
                            End Select

                            Matn_SMS1 = LName_SF & " " & _FName_SF & vbCrLf
                            ' The amount is the line's Bed + Bes, not the balance; the cheque
                            ' number and date are the caller's arguments and appear as given.
                            Matn_SMS2 = "مبلغ " & tmp_Price & " ریال " & Chek_Noe & " به شماره " & Code_Check & " مورخ " & Date_Check & " " & Chek_Status & vbCrLf
                            Matn_SMS3 = "مانده حساب شما " & Mande & " ریال می باشد" & vbCrLf
                            vMtn_SMS = Company_Name
                            ' Each text is the salutation line, the amount line, the balance line
                            ' and Company_Name, handed to MDL_SMS_Send_Save with the holder's
                            ' Code_SF and mobile.
                            Mdls_SMS.MDL_SMS_Send_Save(Meform, 1, Code_SF, Mobile_SF, Matn_SMS1 & Matn_SMS2 & Matn_SMS3 & vMtn_SMS)
                        Next
                    End If
                End With
            End If
        End If

    End Function

    Public Sub MDL_Form_K_SMA(ByVal MeForm As Form, ByVal cNoe_Form As Z_SH.Ze_Noe_Main, Optional ByVal Find_SQL As String = "")

        ' Any error while creating or showing the form is ignored and execution continues with the
        ' next statement, including Dispose.
        On Error Resume Next
        Dim Frm As Form

        Frm = New Frm_K_MSH(cNoe_Form, Find_SQL)
        If Frm.ShowDialog(MeForm) = DialogResult.OK Then
        End If
        ' The modal form is disposed here whatever result it returned.
        Frm.Dispose()
    End Sub

    Public Function MDL_K_Vosol(ByVal Meform As Form, _
                                ByVal cNoe_Vosol As Zen_Noe_Check, _
                                ByVal Code_CH As Long, _
                                ByVal isEdit As Boolean, _
                                ByVal cCaption As String) As Boolean

        Dim Childform As Frm_K_Vosol
        ' The form receives only the kind of check; the check code and the edit flag reach it
        ' through MDL_Form_Load.
        Childform = New Frm_K_Vosol(cNoe_Vosol, 0, Nothing)
        With Childform
            ' Returns True only when MDL_Form_Load reports Yes; otherwise the function ends with
            ' the default False.
            If MDL_Form_Load(Meform, Childform, Code_CH, isEdit, True, True) = DialogResult.Yes Then Return True
        End With
    End Function


    ''' <summary>
    ''' Written back by the calendar dialog's side of the exchange; MDL_K_Taghvim clears it before
    ''' each use.
    ''' </summary>
    Public K_Date_TG As String
    ''' <summary>
    ''' تاریخ را بر می گرداند
    ''' </summary>
    Public Function MDL_K_Taghvim(ByVal Meform As Form, ByVal Date_V As String)
        ' Clearing first means a dialog closed without storing a date yields Nothing rather than
        ' the previous date.
        K_Date_TG = Nothing
        ' Uses the default instance Frm_K_G_Taghvim and passes Date_V as the initial value; the
        ' return type is unspecified, so the function returns Object.
        MDL_Form_Load(Meform, Frm_K_G_Taghvim, , Date_V, True, True)

        Return K_Date_TG
    End Function

    ''' <summary>
    ''' SQL_Command must hold at least five entries. Entries 0 through 4 are required, and entry 5
    ''' is run only when the array is longer than five. An empty entry counts as a failure and rolls
    ''' everything back.
    ''' </summary>
    Public Function K_Sanad_Save_Trans(ByVal Meform As Form, ByVal Code_KS As Long, ByVal Date_Sanad As String, ByVal SQL_Command() As String, ByVal HS_Code_Shobe As Long) As Boolean
        ' The transaction name combines "KS_" with ID_SYS_TMP; commit and rollback below must use
        ' the same name to close it.
        E_Data.Begin_Transaction("KS_" & ID_SYS_TMP)
        If SQL_Command(0) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(0), True) = False Then
            GoTo 1
        End If

        If SQL_Command(1) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(1), True) = False Then
            GoTo 1
        End If

        If SQL_Command(2) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(2), True) = False Then
            GoTo 1
        End If

        If SQL_Command(3) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(3), True) = False Then
            GoTo 1
        End If

        If SQL_Command(4) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(4), True) = False Then
            GoTo 1
        End If
        ' A five-entry array skips straight to the commit; without this check, reading index 5
        ' would throw.
        If SQL_Command.Length = 5 Then GoTo 2
        If SQL_Command(5) = "" OrElse E_Data.Sql_Command(Meform, SQL_Command(5), True) = False Then
            GoTo 1
        End If


2:
            ' The commit comes before MDL_K_Sanad, so the ledger copy runs outside this
            ' transaction. Its result is not checked, and True is returned once the commit is
            ' reached.
            E_Data.Commit_Transaction("KS_" & ID_SYS_TMP)
            MDL_K_Sanad(Meform, Code_KS, Date_Sanad, HS_Code_Shobe)
            Return True

1:
            ' Reached only by the jumps above; the commit path returns before this label.
            E_Data.RollBack_Transaction(Meform, "KS_" & ID_SYS_TMP)
            Return False

    End Function
    Public Function MDL_K_Sanad(ByVal Meform As Form, ByVal Code_KS As Long, ByVal Date_Sanad As String, ByVal HS_Code_Shobe As Long) As Boolean
        Dim mySanad As New DataSet
        Dim tmp_Sharh As String
        ' The temporary table name comes from Mdl_TMP_Name, and the default constraint name is
        ' built from it so two tables do not share a constraint name.
        Dim tmp_Sanad_Name As String = Mdls_Sarresid.Mdl_TMP_Name("K_HS_Sanad", True)
        Dim tmp_Sanad As String = "CREATE TABLE  " & tmp_Sanad_Name & " " & _
                        "(ID_SS bigint IDENTITY(1,1) NOT NULL, " & _
                        "Code_H varchar(20) NOT NULL," & _
                        vbTab & "Code_SF bigInt NULL," & _
                        vbTab & "Sharh varchar(200) COLLATE Arabic_CI_AS  NULL ," & _
                        vbTab & "Bed bigint NOT NULL ," & _
                        vbTab & "Bes bigint NOT NULL ," & _
                        vbTab & "Code_Pr smallint NULL," & _
                        vbTab & "Code_Hz smallint NULL, " & _
                        "Code_FA bigInt Null , " & _
                        "ID_SH bigInt Null , " & _
                        "Code_KS bigInt Not Null ," & _
                        "Code_KH bigInt Null ," & _
                        "ID_A_RI bigInt Null, " & _
                        "BGN tinyint  NULL CONSTRAINT [DF_tmp_" & tmp_Sanad_Name & "]  DEFAULT ((1))," & _
                        vbTab & "ID_Sys smallint NOT NULL, RowNumber smallint NOT NULL,ISBed tinyint  NULL) "

        ' Creating the table goes through Open_Data; if that fails, the function ends with the
        ' default False.
        If E_Data.Open_Data(Meform, mySanad, tmp_Sanad) = True Then
            ' Apostrophes in the header text are doubled so it stays a valid literal when spliced
            ' into the INSERT statements below.
            tmp_Sharh = Replace(CStr(E_Data.Find_Data(Meform, "Select Sharh_KS From K_Sanad Where Code_KS = " & Code_KS)), "'", "''")
            '_------------ Bedehkar---------------
            If E_Data.Sql_Command(Meform, "INSERT INTO " & tmp_Sanad_Name & "( Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Code_KS, BGN, ID_Sys, RowNumber,ISBED) " & _
"Select Code_H, Code_SF, '" & tmp_Sharh & " ' + Sharh , Bed, Bes, Code_Pr, Code_Hz, Code_KS, BGN, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' ,0 From K_SSanad Where Bed > 0 AND Code_KS =" & _
                      Code_KS & " Order By ID_KSS") = False Then
                GoTo 1
            End If
            If E_Data.Sql_Command(Meform, "INSERT INTO " & tmp_Sanad_Name & "( Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, Code_KS, BGN, ID_Sys, RowNumber,ISBED) " & _
"Select Code_H, Code_SF, '" & tmp_Sharh & " ' + Sharh , Bed, Bes, Code_Pr, Code_Hz, Code_KS, BGN, " & ID_SYS & ", ROW_NUMBER() OVER(ORDER BY ID_KSS) as 'ROWNUMBER' ,1 From K_SSanad Where Bes > 0 AND Code_KS =" & _
                      Code_KS & " Order By ID_KSS") = False Then
                GoTo 1
            End If
            ' Hands the filled table, with Code_KS as its key column, to the shared ledger builder
            ' and returns that builder's result.
            Return MDL_HS_Auto_Sanad(Meform, Mdls_Sanad.Zen_Noe_Sanad.zKhazaneh, tmp_Sanad_Name, "Code_KS", Code_KS, Date_Sanad, "سند دريافت و پرداخت خزانه", False, HS_Code_Shobe)


        End If
1:

    End Function
    Public Function Mdl_K_G_Reprot(ByVal Meform As Form, _
                            ByVal Tmp_K_G_Report As String, _
                            ByVal Noe_Report As Zen_Noe_Prv, _
                            ByVal zCaption As String, _
                            Optional ByVal zTop As Long = 0, _
                            Optional ByVal zLeft As Long = 0, _
                            Optional ByVal SQL_Order As String = "") As Boolean
        Dim FrmPrv As Form

        ' The report kind, the query text and the optional position and ordering pass unchanged to
        ' the preview form.
        FrmPrv = New Frm_Prv(zCaption, Noe_Report, Tmp_K_G_Report, "", zTop, zLeft, SQL_Order)
        MDL_Form_Load(Meform, FrmPrv, Nothing, Nothing, False, True)
    End Function

    Public Function MDL_K_Ghardesh(ByVal Meform As Form, ByVal Code_KS As Long) As Boolean

        Dim tmp_Code_Check_S As Long
        Dim tmp_Code_Check_V As Long
        Dim tmp_Condition As String = ""
        Dim FrmPrv As Form

        ' A zero document code means there is nothing to show.
        If Code_KS = Nothing Then Exit Function

        ' Find_Dual_Data's return value is used below as the Code_Check filter and its ByRef value
        ' as the Code_VC filter; if both are zero no report opens.
        tmp_Code_Check_V = E_Data.Find_Dual_Data(Meform, "Select Code_Check,Code_VC From K_Sanad Where Code_KS=" & Code_KS, tmp_Code_Check_S)

        If tmp_Code_Check_V + tmp_Code_Check_S = 0 Then Exit Function

        If tmp_Code_Check_V > Nothing Then tmp_Condition = " Where Code_Check = " & tmp_Code_Check_V
        ' This runs second, so when both values are non-zero the Code_VC condition replaces the
        ' Code_Check one.
        If tmp_Code_Check_S > Nothing Then tmp_Condition = " Where Code_VC = " & tmp_Code_Check_S


        ' In VB, + binds tighter than &, so the two codes are summed before they are joined to the
        ' caption. With values 0 and 57, the caption ends in 57.
        FrmPrv = New Frm_Prv("گردش مالي چك شماره " & tmp_Code_Check_V + tmp_Code_Check_S, 10, tmp_Condition, "", Meform.Top + 30, 0, "")
        MDL_Form_Load(Meform, FrmPrv, Nothing, Nothing, False, True)


    End Function

    ''' <summary>
    ''' Shows the alert form modelessly with Meform as owner, so the call returns at once and the
    ''' form stays open independently.
    ''' </summary>
    Public Sub MDL_K_Alert(ByVal Meform As Form)

        Dim FrmAlert As Frm_K_Alert

        FrmAlert = New Frm_K_Alert
        FrmAlert.Show(Meform)
    End Sub

    ''' <summary>
    ''' Returns False only when the linked cheque's BGN is 10, after showing an error message. A
    ''' document with no linked cheque always passes.
    ''' </summary>
    Public Function Mdl_K_Sanad_Dore(ByVal MeForm As Form, ByVal Code_Check_S As Long, ByVal Code_Check_V As Long) As Boolean

        If Code_Check_S + Code_Check_V = 0 Then Return True

        Dim tmp_Status As Long
        If Code_Check_S > Nothing Then tmp_Status = E_Data.Find_Data(MeForm, "Select BGN From K_Check_S Where Code_Check =" & Code_Check_S)
        ' This runs second, so when both codes are given the status comes from K_V_Check.
        If Code_Check_V > Nothing Then tmp_Status = E_Data.Find_Data(MeForm, "Select BGN From K_V_Check Where Code_VC =" & Code_Check_V)

        If tmp_Status = 10 Then
            E_Error.MDL_MsgBox("اين سند بسته شده است و قابل تغيير نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.Err, "سند خزانه", 0)
            Return False
        End If

        Return True

    End Function

    Public Sub MDL_K_Load_Sharhs(ByVal Meform As System.Windows.Forms.Form, ByRef txt_Babat As ESH.Tools.Textbox)
        'مقدار دهی خود تکمیلیها

        txt_Babat.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txt_Babat.AutoCompleteSource = AutoCompleteSource.CustomSource
        txt_Babat.AutoCompleteCustomSource = K_Sharh_Sanad

        ' Count = Nothing is a test for zero. The database is read only while the shared
        ' collection is empty, and later calls reuse the cached suggestions.
        If K_Sharh_Sanad.Count = Nothing Then
            Dim Ds_Sharh As New DataSet
            ' Takes the first 100 Sharh values ordered by highest Code_KS, then alphabetically.
            E_Data.Open_Data(Meform, Ds_Sharh, "Select Top 100 Sharh From K_SSanad Order By Code_KS Desc,Sharh")

            For i As Integer = 0 To Ds_Sharh.Tables(0).Rows.Count - 1
                ' Each value goes into both shared collections, so K_Sharh_Sabt is filled only on
                ' the call that finds K_Sharh_Sanad empty.
                K_Sharh_Sanad.Add(Ds_Sharh.Tables(0).Rows(i)(0))
                K_Sharh_Sabt.Add(Ds_Sharh.Tables(0).Rows(i)(0))
            Next
        End If

    End Sub

#End Region

#Region "Enum"

    ''' <summary>
    ''' The values are not contiguous. The lowercase v_ and uppercase V_ members from 103 to 114
    ''' equal the matching c_ values plus 100, and the 120 and 130 groups repeat the same final
    ''' digits.
    ''' </summary>
    Public Enum Zen_Noe_Check
        c_Kham = 1
        c_Entezami = 3
        c_Sodor_Modat = 5
        c_Sodor_Naghd = 10
        c_Pass = 11
        c_Mafghod = 13
        c_Barghasht = 14
        c_Ebtal = 15
        n_Pardakht = 30
        n_Daryaft = 31
        vr_Variz = 32
        i_Internet = 40
        v_Entezami = 103
        v_Modat = 105
        v_Naghd = 110
        V_Vosol = 111
        V_Mafghod = 113
        V_Barghasht = 114
        V_Kharj = 120
        V_Kharj_Mafghod = 123
        V_Kharj_Barghasht = 124
        V_Hesab = 130
        V_Hesab_Vosol = 131
        V_Hesab_Mafghod = 133
        V_Hesab_Barghasht = 134
    End Enum


#End Region

End Module
