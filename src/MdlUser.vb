''' <summary>
''' Signs a user in and records their actions. Mdl_UserCheck can open the period first, then looks
''' the user up by code and encrypted password. It fills ESH_User.z_User, the permission fields and
''' this module's Visible_* and Alert_Check flags, and writes the login log. Sarresid_User_Log is
''' attached to ESH_Public.User_Log_Event in Main and inserts one User_Opr row per logged action.
''' Mdl_TryUser ends the process.
''' </summary>
Module MdlUser
    Public Isme As Boolean

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Returns True only when the whole sign-in completes, because every Exit Function leaves the
    ''' default False. Passing Is_First as False skips Mdl_Dore_Open, for callers whose period is
    ''' already open.
    ''' </summary>
    Public Function Mdl_UserCheck(ByVal MeForm As Form, ByVal Code_Comp As String, ByVal Code_Dore As String, ByVal zUser As Long, ByVal zPass As String, Optional ByVal Is_First As Boolean = True) As Boolean
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Dim EN_H As String = Nothing
        Dim EN_A As String = Nothing
        Dim EN_K As String = Nothing
        Dim EN_M As String = Nothing
        Dim PLW As String = Nothing
        Dim NEH As Integer
        Dim LVU As String = Nothing
        If Is_First Then
            If Not Mdls_Sarresid.Mdl_Dore_Open(Code_Comp, Code_Dore, True) Then Exit Function
        End If
        Dim Rst As String = Nothing
        Dim xRst As New DataSet
        ' The password is compared in encrypted form against ID_S, and single quotes in the cipher
        ' text are doubled so the SQL literal stays intact.
        Rst = ESH_Public.Mdl_EncryptStr(zPass, Encript_Pass)
        E_Data.Open_Data(MeForm, xRst, "Select Code_User,Name_User,PLW,LVU,EN_H,EN_A,EN_K,EN_M,Code_Shobe From User_Setting Where Code_User =" & zUser & " And ID_S ='" & Replace(Rst, "'", "''") & "'")
        ' No matching row means a wrong code or password, so the function returns False and no
        ' z_User field is changed.
        If xRst.Tables(0).Rows.Count = 0 Then Exit Function
        With xRst.Tables(0)
            ESH_User.z_User.Code_User = .Rows(0)("Code_User").ToString
            ESH_User.z_User.Pass_User = zPass
            ESH_User.z_User.Name_User = .Rows(0)("Name_User").ToString
            ' Each of the four EN_ columns and PLW is decrypted with Encript_Level and trimmed, so
            ' leading or trailing spaces add no empty entries to the list built below.
            EN_H = ESH_Public.Mdl_DecryptStr(.Rows(0)("EN_H").ToString, Encript_Level).Trim
            EN_A = ESH_Public.Mdl_DecryptStr(.Rows(0)("EN_A").ToString, Encript_Level).Trim
            EN_K = ESH_Public.Mdl_DecryptStr(.Rows(0)("EN_K").ToString, Encript_Level).Trim
            EN_M = ESH_Public.Mdl_DecryptStr(.Rows(0)("EN_M").ToString, Encript_Level).Trim
            PLW = ESH_Public.Mdl_DecryptStr(.Rows(0)("PLW").ToString, Encript_Level).Trim
            LVU = .Rows(0)("LVU").ToString
            Code_Shobe = ESH_Public.Null_Load(.Rows(0)("Code_Shobe"))
        End With
        With ESH_User
            .SC_ZObU = New String(0) {}
            ' The five strings are joined with single spaces and split into SC_ZObU. For example,
            ' EN_H "a b", PLW "c" and the rest empty give a, b, three empty entries, then c. When
            ' all five are empty, SC_ZObU keeps the one-element array set above.
            NEH = EN_H.Length + EN_A.Length + EN_K.Length + EN_M.Length + PLW.Length
            If NEH > 0 Then
                .SC_ZObU = New String(NEH) {}
                .SC_ZObU = Split(EN_H & " " & EN_A & " " & EN_K & " " & EN_M & " " & PLW, " ")
            End If
            ESH_User.z_User.User_Delete = ESH_User.Mdl_User_FormS("User_Delete")
            ESH_User.z_User.User_BGN = ESH_User.Mdl_User_FormS("User_BGN")
            ESH_User.z_User.User_Edit = ESH_User.Mdl_User_FormS("User_Edit")
            ESH_User.z_User.User_New = ESH_User.Mdl_User_FormS("User_New")
            ESH_User.z_User.User_Short = ESH_User.Mdl_User_FormS("User_Short")
            ESH_User.z_User.User_SMS = ESH_User.Mdl_User_FormS("User_SMS")
            ESH_User.z_User.User_Report = ESH_User.Mdl_User_FormS("User_Report")
            ESH_User.z_User.User_Report_Edit = ESH_User.Mdl_User_FormS("User_Report_Edit")
            ESH_User.z_User.User_Report_Save = ESH_User.Mdl_User_FormS("User_Report_Save")
            ' LVU is read raw above and decrypted only here into Level_User.
            .z_User.Level_User = ESH_Public.Mdl_DecryptStr(LVU, Encript_Level)
            ESH_User.z_User.Sanad_New = ESH_User.Mdl_User_FormS("Sanad_New")
            ESH_User.z_User.Sanad_Delete = ESH_User.Mdl_User_FormS("Sanad_Delete")
            ESH_User.z_User.Sanad_Edit = ESH_User.Mdl_User_FormS("Sanad_Edit")
            ESH_User.z_User.Sanad_View = ESH_User.Mdl_User_FormS("Sanad_View")
            ESH_User.z_User.MSH_Print = ESH_User.Mdl_User_FormS("MSH_Print")
            ESH_User.z_User.MSH_Export = ESH_User.Mdl_User_FormS("MSH_Export")

            Visible_Email = ESH_User.Mdl_User_FormS("Visible_Email")
            Visible_Chat = ESH_User.Mdl_User_FormS("Visible_Chat")
            Visible_SMS = ESH_User.Mdl_User_FormS("Visible_SMS")
            Alert_Check = ESH_User.Mdl_User_FormS("Alert_Check")
        End With

        ESH_Public.User_Log()
        ESH_Public.Set_New("Sarresid", My.Application.Info.Version.ToString, ESH_Lock_GetSerial(), ESH_User.z_User.Name_User)
        Return True

    End Function

    Public Visible_Email As Boolean
    Public Visible_Chat As Boolean
    Public Visible_SMS As Boolean
    Public Alert_Check As Boolean

    ''' <summary>
    ''' Adds one User_Opr row holding the user code, today's Persian date from Mdl_Date_Load, the
    ''' machine name, cCode with every single quote removed, Description with quotes doubled, and
    ''' Noe as a number. The row is written only when Code_User is above zero.
    ''' </summary>
    Public Sub Sarresid_User_Log(ByVal Noe As ESH.[Public].User.ZS_User_Log, ByVal cCode As String, ByVal Description As String)
        Dim XStr As String
        Dim cCode_User As Long = ESH_User.z_User.Code_User
        XStr = "INSERT INTO User_Opr (Code_User, DTF, Name_Com,Code_SU,Matn_SU ,Noe_SU) VALUES (" &
            ESH_User.z_User.Code_User & ",'" &
                MdlsDate.Mdl_Date_Load(Now) & "','" &
            My.Computer.Name & "','" &
            Replace(cCode, "'", "") & "','" &
            Replace(Description, "'", "''") & "'," &
            Noe & ")"
        If ESH_User.z_User.Code_User > 0 Then E_Data.Sql_Command(Sarresid.Frm_ST_Load, XStr, True)
    End Sub
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Never returns, because End stops the application immediately.
    ''' </summary>
    Public Function Mdl_TryUser() As Boolean
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        End
    End Function
End Module
