' Tests of the database templates (src/Database): the program makes both databases itself and brings them up to date.
Imports Sarresid

''' <summary>
''' Each entry reads "Table:column,column,...". Master_Tables is checked against the company
''' database through ESH_SData.
''' </summary>
Public Class SchemaTests
    ' Every table that the code of src/ names, with the columns it reads or writes, after the program's updates.
    Private Shared ReadOnly Master_Tables() As String = {
        "E_Company:Code_Comp,Name_Comp,Sub_Comp,Pic_Comp,ADD_Comp,Tel_Comp,Fax_Comp,Serial_Comp,Post_Comp,Sabt_Comp,Meli_Comp,Name_Group",
        "E_Dore:Code_Dore,Name_Dore,Code_Comp,Date_S,Date_E,Db_Name",
        "Setting:Code_Set,Titr_Report,UPD11,UPV12,Date_Set,Back_Dir,Back_Auto,Back_Client,Back_Sub,Back_Enc,Back_Pass,Is_Graphic,sysObj,sysid,IS_Wait,UIS5,UIS6"}
    ''' <summary>
    ''' This list is checked against the period database through E_Data. Setting appears in both
    ''' lists with different columns, because each database has its own Setting table.
    ''' </summary>
    Private Shared ReadOnly Dore_Tables() As String = {
        "Setting:Code_Set,Titr_Report,UPD11,UPV12,Date_Set,xServer,IS_Shobe",
        "User_Setting:Code_User,Name_User,Pass,ID_S,EN_H,EN_A,EN_K,PLW,LVU,Pic_User,EN_M,Code_Shobe",
        "User_ShortCut:Code_User", "User_Opr:ID_SU,Code_User,DTF,Name_Com,Noe_SU,Time_SU,Code_SU,Matn_SU",
        "User_Save_Report:ID_SR,Name_SR,Description_SR,Code_User,IS_Public,IS_Main,Noe_Report,SQL_Del,SQL_Create,SQL_Create2,Parametr,BGN",
        "H_Sotoh:Code_Sath,Name_Sath,Len_Sath,Color_Sath", "H_Groh:Code_Groh,Name_Groh,Noe_Groh,Noe_Taraz",
        "H_Hesab:Code_H,Name_H,Code_GH,Code_HT,Code_Sath,Code_Groh",
        "H_Sarfasl:Code_SF,Name_SF,IS_SFM,LName_SF,Fame_SF,Company_SF,Tel_SF,Tel2_SF,Fax_SF,Mobile_SF,Add_1_SF,Add_2_SF,ID_H_SFG,ID_H_SFR,SF_SMS_Name,SF_SMS_Noe,Serial_SF,Post_SF,Sabt_SF,Meli_SF,Email,Bank_SF,Price_Etebar,Code_Shobe",
        "H_Sarfasl_Groh:ID_H_SFG,Name_H_SFG", "H_Sarfasl_Raste:ID_H_SFR,Name_H_SFR", "H_Sarfasl_H:Code_SF,Code_H,HL",
        "H_Project:Code_Pr,Name_Pr", "H_Hazineh:Code_Hz,Name_Hz", "HS_Mach:ID_Mach",
        "HS_Sanad:Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS,Date_Update,Code_Shobe",
        "HS_SSanad:ID_SS,Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,ID_SH,Code_FA,Code_KS,ID_Mach,BGN,Code_KH,ID_A_RI,Code_ZHS,Date_ZHS,SN_ZHS",
        "HS_Setting:zn_Hs_Shakhsi,zn_Hs_Movaghat,zn_Hs_Ghatie,zn_Hs_Daem,zUser_Admin,zUser_ModirMaly,zUser_Hesabdar,zUser_Karbar,NotTaraz,IS_Barge,Sanad_Start,Sanad_End,IS_Sanad_List,Noe_Sanad_Auto",
        "HS_Tankhah:Code_TN,Date_TN,Sharh_TN,Code_User,Date_Update,BGN", "HS_Tankhah_Dtl:ID_TND,Code_TN,Date_TND,Sharh_TND,Price_TND",
        "HS_Open:Code_S,Code_User,Date_Update",
        "A_Masol:Code_A_Masol,Name_A_Masol", "A_T_Anbar:Code_AN,Name_AN,Code_A_Masol,Noe_Anbar,Matn,BGN,Code_Shobe,Date_BGN",
        "A_T_Groh:Code_A_Groh,Name_A_Groh,Code_A_GH,NG", "A_T_Kaka_Noe:Code_A_KNoe,Name_A_KNoe", "A_Vahed:Code_VH,Name_VH",
        "A_T_Hesab:Code_AT,Name_AT,Noe_AT,Code_H_MJ,Code_SF_MJ,Code_H_F,Code_SF_F,Code_H_Baha,Code_SF_Baha,Code_H_EMa,Code_SF_EMa,Code_H_ED,Code_SF_ED,BGN,Code_H_BK,Code_SF_BK,Code_H_BF,Code_SF_BF",
        "A_T_Kala:Code_K,Name_K,SN_K,Name_KE,Matn,Min_K,Max_K,Had_K,Code_VH,Code_AT,Code_A_KNoe,Code_A_Groh,BGN,Price_Pish,Price_Pish_2,Price_Pish_3,Code_User",
        "A_Vahed_K:Code_KVH,Code_K,Num_KVH,Code_VH,Zarib,Tolerans,BGN", "A_T_Hazine:Code_AHZ,Name_AHZ,Code_H_Z,Code_SF_Z,BGN",
        "A_T_Vizitor:Code_AV,Name_AV,Code_H_B,Code_SF_B,Code_H_S,Code_SF_S,BGN",
        "A_T_Person:Code_AP,Name_AP,Code_H_K,Code_SF_K,Code_H_F,Code_SF_F,BGN,Code_User,Code_Shobe",
        "A_Setting:Sharh_A_Faktor_1,Sharh_A_Faktor_11,Sharh_A_Faktor_12,Sharh_A_Faktor_21,Sharh_A_Faktor_22,Sharh_A_Faktor_30,Sharh_A_K_Ebtal,Sharh_A_F_Ebtal,Noe_Barcode,Len_Kala,Code_H_K,Code_SF_K,Code_H_F,Code_SF_F,Code_H_KT,Code_SF_KT,Code_H_FT,Code_SF_FT,Code_H_VZ,Code_SF_VZ,Darsad_Mal,Code_H_MAL,Code_SF_MAL,Darsad_Avarez,Code_H_Avarez,Code_SF_Avarez,Is_Mojody,User_BGN,Sharh_A_Faktor_KH,IS_Person,Noe_Price,Noe_Sanad_Faktor,Def_BGN,Code_Dore_K,Code_Dore_F",
        "A_Faktor:Code_F,Date_F,SN_F,Code_H,Code_SF,Code_Pr,Code_Hz,Level_U,Sharh_F,Name_F,Tavasot,Tel,Takhfif_F,Code_User,ID_SYS,Noe_F,BGN,BGM,Price_Kol,Code_F_B,IS_Mal,Price_Mal,Price_Avarez,Code_AP,Code_HF,Date_Update,Code_Shobe",
        "A_Faktor_DTL:ID_FF,Code_F,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Price_M,Noe_FF,ID_FF_B,Code_AN,Fild1,Fild2,Takhfif_P",
        "A_Hazine:Code_FHZ,Code_F,Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe,Price_H,Code_KH", "A_Vizit:Code_FAV,Code_F,Code_AV,Ravesh,Darsad,Noe,Vaset,chap,Code_KH",
        "A_Tolid:Code_T,Date_T,Code_AN,Code_K,Code_Pr,Code_Hz,Sharh_T,SN_T,Num_K,Code_User,BGN,BGM,Noe_F,Level_U,ID_SYS,Price_M,Code_Shobe",
        "A_Tolid_DTL:ID_FT,Code_T,Code_AN,Code_K,Num_F,Code_AN2,Code_K2,Num_F2,Price_M,Price_M2,Zarib_Z",
        "A_Tolid_Formula:Code_TF,Name_TF,Code_User,ID_SYS,BGN,Level_U,Code_Shobe", "A_Tolid_Formula_DTL:ID_FTF,Code_TF,Code_AN,Code_K,Num_F,Price_M",
        "A_Tabdil:Code_TB,Date_TB,SN_TB,Code_AN,Code_AN2,Level_U,Sharh_TB,Code_User,ID_SYS,Noe_F,BGN,BGM,Code_Shobe", "A_Tabdil_DTL:ID_FTB,Code_TB,Code_K,Num_F,Price_M",
        "A_Rialy:ID_A_Ri,Code_AN,Date_Ri,Code_User,Code_Shobe", "A_Price_List:ID_Price,Code_K,Price_1,Price_2,Price_3,Date_AZ,Date_Ta,Code_User,BGN,Date_Update",
        "K_Bank:Code_K_Bank,Name_K_Bank", "K_Noe:Code_K_Noe,Name_K_Noe,Color_K_Noe",
        "K_Setting:Sharh_C_Sodor,Sharh_C_Pass,Sharh_C_Mafghod,Sharh_C_Barghasht,Sharh_V_Daryaft,Sharh_V_Vosol,Sharh_V_Mafghod,Sharh_V_Barghasht,Sharh_V_Kharj,Sharh_V_Hesab,Sharh_D_Naghd,Sharh_P_Naghd,Sharh_VR_Fish,Sharh_P_Posht,Sharh_I_Internet,Sharh_C_Ebtal",
        "K_HBank:Code_HB,Num_HB,Code_K_Bank,Shobe_HB,Add_HB,SMS_HB,Parametr_HB,Code_H_MJ,Code_SF_MJ,Code_H_AP,Code_SF_AP,Code_H_AD,Code_SF_AD,Code_H_EN,Code_SF_EN,BGN,Code_H_K,Code_SF_K,Code_H_PG,Code_SF_PG,Code_H_DG,Code_SF_DG,Code_Shobe,SN_Cart,SN_Shaba",
        "K_Sandogh:Code_HS,Onvan_HS,Name_HS,Min_Price,Max_Price,Code_H_SMJ,Code_SF_SMJ,Code_H_SAD,Code_SF_SAD,Code_H_SEN,Code_SF_SEN,BGN,Code_H_DG,Code_SF_DG,Code_Shobe",
        "K_Daste:Code_KD,Code_HB,Min_Code,Max_Code,BGN,Code_Shobe",
        "K_Check_S:Code_Check,Code_KD,Code_K_Noe,Price,Babat,Date_S,Date_V,Modat,Code_Pr,Code_Hz,Code_KS,BGN,Code_Shobe,SN_Check",
        "K_Sanad:Code_KS,Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_SYS,Code_GKS,Code_Check,Code_KN,Code_VR,Code_VC,Code_HB,Code_PS,Code_KI,Date_Update,Code_Shobe,Code_Send",
        "K_SSanad:ID_KSS,Code_KS,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,BGN,Is_Master",
        "K_Naghd:Code_KN,Date_KN,Price,Code_HS,Code_Pr,Code_Hz,Babat,BGN,Code_K_Noe,Code_KS,Code_Shobe",
        "K_Variz:Code_VR,Date_VR,Price,Code_HB,Code_Pr,Code_Hz,Babat,BGN,Code_KS,Noe_V,Peyghiry,Erja,Code_Shobe",
        "K_V_Check:Code_VC,SN_VC,Code_HBV,Code_K_Bank,Shobe,Modat,Date_V,Price,Babat,Code_HS,Date_S,Atf,Code_Pr,Code_Hz,BGN,Code_KS,Code_FKS,Code_K_Noe,Code_Shobe",
        "K_Poshtiban:Code_PS,Date_PS,Price,Price_K,Code_HB,Code_HB2,Babat,BGN,Code_KS,Code_Shobe",
        "K_Internet:Code_KI,Date_KI,Price,Code_HB,Code_Pr,Code_Hz,Babat,BGN,Code_KS,Noe_V,Peyghiry,Erja,Code_Shobe", "K_Yaddasht:Date_Y,Matn_Y",
        "KH_Khadamat:Code_KH,Date_KH,SN_KH,Code_H,Code_SF,Code_Pr,Code_Hz,Level_U,Sharh_KH,Name_KH,Tavasot,Tel,Takhfif_KH,Code_User,ID_SYS,BGN,BGM,Price_Kol,IS_Mal,Price_Mal,Price_Avarez,Code_Shobe",
        "KH_T_DTL:Code_KHS,Name_KHS,Code_VH,Code_H,Code_SF,BGN", "KH_Khadamat_DTL:ID_KH,Code_KH,Code_KHS,Sharh,Price,Num_KH,Takhfif",
        "SMS_I_Setting:IS_Timer,Timer,IS_I_Def,IS_I_GSM,Code_IPn,Code_I_Setting", "SMS_Template:Code_SMS_Template,Name_SMS_Template,Matn_SMS_Template",
        "SMS_I_Panel:Code_IPn,Name_IPn,User_IPn,Pass_IPn,Gid_IPN,BGN,Noe,IS_Proxy,Proxy_Add,Proxy_Port,Proxy_User,Proxy_Pass",
        "SMS_Send:ID_Send,Code_SMS,Mobile,Onvan,Matn_Send,Date_Send,Time_Send,BGN,Refrence,Time_Delivery,Code_User,Code_IPn,SMS_Copy,Noe_CRM",
        "SMS_Recive:ID_RCV,Mobile,Matn_Rcv,Date_Rcv,Time_Rcv,Code_IPN,Code_SMS,SMS_Copy",
        "SMS_Setting:ID_Setting,SendTimeout,SendInterval,RetryTimes,M_Error,CM_SMSValidity,AutoDeleteNewSMS,AutoDeleteAllReport,CM_ConnectionMode,CM_Protocol,CM_Port,Parameter,PINCode,RequestDeliveryReport",
        "Email_Server:ID_S_Email,Email_Add,Email_Server,Email_Port,Email_SSL,Email_User,Email_Pass,Code_User,Email_Server_pop3,Email_Port_pop3",
        "Email_User:ID_U_Email,Code_User,Noe_Email,Email_Add,Email_Server,Email_Port,Email_SSL,Email_User,Email_Pass,Email_Read,Email_Server_pop3,Email_Port_pop3",
        "Email_Recive:Code_Mail,UniquID_Mail,Date_Mail,Time_Mail,Size_Mail,From_Mail,Subject_Mail,To_Mail,Body_Mail,Code_User,Code_Sender,Is_Atach,Name_Mail,Mail_Copy",
        "Email_Send:Code_Mail,Date_Mail,Time_Mail,Size_Mail,From_Mail,Subject_Mail,To_Mail,Body_Mail,Code_User,Code_Sender,Is_Atach",
        "Email_Spam:Code_SPAM,IS_SPAM,From_Spam,UniquID_SPAM", "S_Costume_MSH:ID_SCM,Name_Table,SQL_Column",
        "S_Shobe:Code_Shobe,Name_Shobe,Code_Shobe_Master,Code_H_Shobe,Code_SF_Shobe,BGN",
        "S_Import_Excell:Code_Import,Name_Import,Matn_Import,Matn_Check,Matn_Q,BGN"}


    ''' <summary>
    ''' Missing returns every gap as space-separated text, and an empty string when nothing is
    ''' missing. A table that cannot be opened is reported once by its name alone, and its columns
    ''' are skipped. A missing column is reported as Table.Column. For example, if HS_Open lacked
    ''' Date_Update, the result would be "HS_Open.Date_Update ".
    ''' </summary>
    Private Shared Function Missing(ByVal Data As ESH.Data.Databank, ByVal Tables() As String) As String
        Dim Ret As String = ""
        For Each T In Tables
            ' Each entry must contain a colon: the part before it is the table name, and the part
            ' after it is read as the column list below.
            Dim Name As String = T.Split(":"c)(0)
            Dim DS As New DataSet
            ' "Where 1 = 0" returns no rows but still gives the DataSet table "DB" the full column
            ' schema, so columns can be checked without reading data. A False result from
            ' Open_Data is taken to mean the table is absent.
            If Not Data.Open_Data(Load_Form, DS, "Select * From " & Name & " Where 1 = 0", Nothing, "DB") Then
                Ret &= Name & " "
                Continue For
            End If
            ' Only the listed columns are checked, so extra columns in the database never make the
            ' test fail.
            For Each C In T.Split(":"c)(1).Split(","c)
                If Not DS.Tables("DB").Columns.Contains(C) Then Ret &= Name & "." & C & " "
            Next
        Next
        ' The trailing space is kept. Because callers compare against "", any gap appears in full
        ' in the failure message.
        Return Ret
    End Function

    <Fact>
    Public Sub Both_Databases_Hold_Every_Table_And_Column_The_Code_Uses()
        ' Behind_Lock.Open runs first, as in the other tests that query ESH_SData and E_Data.
        Behind_Lock.Open()
        ' The master list and the period list go to different databanks. Swapping them would
        ' report almost every table as missing.
        Assert.Equal("", Missing(ESH_SData, Master_Tables))
        Assert.Equal("", Missing(E_Data, Dore_Tables))
    End Sub

    <Fact>
    Public Sub The_Seeded_Administrator_Logs_In_And_A_Wrong_Password_Does_Not()
        ' The wrong password is tried before the right one, so the user left in ESH_User.z_User
        ' afterwards comes from the successful login. The level check then reads that user's
        ' Level_User, which must have the value 1.
        Behind_Lock.Open()
        Assert.False(Mdl_UserCheck(Load_Form, 1, 1, 1, "1234", False))
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Assert.Equal(1, CInt(ESH_User.z_User.Level_User))
    End Sub
End Class
