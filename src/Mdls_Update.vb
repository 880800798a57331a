' Brings the database up to date at startup by keeping one Setting row that stores the last
' applied update date and the app version, both encrypted with Update_Enc. The flow is: create and
' seed that row if the table is missing, decrypt both values, run the dated upgrade steps in a
' fixed order, then write back a newer date or version. Date_Update keeps the date returned by the
' last step.
Partial Module Mdls_Update
    '--------------------------------------------------------------------------------------------------------- Update :
    Public Date_Update As String
    Public Update_Enc As String = "&*#$SDG"
    Public Function Mdl_Setting_Update_Dore(ByVal cCode_Dore As String) As Boolean
        Dim cDate_Setting As String = "1389/01/01"
        Dim cDate_update As String
        Dim Ver_App As String
        Dim strDate_Update As String = "1.00.000.0000"
        ' With no Setting table, create it and seed one row with the starting date and version, so
        ' every upgrade step below starts from the earliest date.
        If E_Data.Find_Data(Frm_ST_Load, "select xtype from dbo.sysobjects where id = object_id(N'[dbo].[Setting]')") = Nothing Then
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Setting]([Code_Set] [int] NOT NULL," & _
            vbTab & "[Titr_Report] [varchar](100) COLLATE Arabic_CI_AS NOT NULL," & _
            vbTab & "[UPD11] [varchar](50) COLLATE Arabic_CI_AS NOT NULL," & _
            vbTab & "[UPV12] [varchar](50) COLLATE Arabic_CI_AS NOT NULL," & _
            vbTab & "[Date_Set] [datetime] NOT NULL," & _
            " CONSTRAINT [PK_Setting] PRIMARY KEY CLUSTERED " & _
            "(" & _
            "[Code_Set] ASC " & _
            ")WITH (IGNORE_DUP_KEY = OFF) ON [PRIMARY] " & _
            ") ON [PRIMARY]")
            E_Data.Sql_Command(Frm_ST_Load, "Insert into Setting (Code_Set,Titr_Report,UPD11,UPV12,Date_Set) values  ( 1,'شركت نمونه','" & Replace(RALVELIN_Public.Mdl_EncryptStr(cDate_Setting, Update_Enc), "'", "''") & "','" & Replace(RALVELIN_Public.Mdl_EncryptStr(strDate_Update, Update_Enc), "'", "''") & "',getdate())")
        End If
        'Upgrade 
        cDate_Setting = E_Data.Find_Dual_Data(Frm_ST_Load, "Select UPD11,UPV12 From Setting", strDate_Update)

        ' Both stored values are encrypted with Update_Enc and must be decrypted with the same key
        ' before any comparison.
        cDate_Setting = RALVELIN_Public.Mdl_DecryptStr(cDate_Setting, Update_Enc)
        strDate_Update = RALVELIN_Public.Mdl_DecryptStr(strDate_Update, Update_Enc)
        ' Each step receives the same stored date, not the previous step's result, so cDate_update
        ' ends as the value from the 402 step alone.
        cDate_update = Mdl_Setting_Update_Dore_91(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_92(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_93(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_95(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_97(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_98(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_401(cDate_Setting, cCode_Dore) : cDate_update = Mdl_Setting_Update_Dore_402(cDate_Setting, cCode_Dore)
        Date_Update = cDate_update
        Ver_App = Replace(My.Application.Info.Version.ToString, ".", "")
        Select Case strDate_Update
            Case Is > Ver_App
                If Not Isme Then
                    ' Any answer other than Yes ends the program.
                    If E_Error.MDL_MsgBox("نسخه نرم افزار شما قديمي تر از بانك اطلاعاتي شماست آيا ادامه مي دهيد؟", , "اخطار نسخه نرم افزار") <> MsgBoxResult.Yes Then End
                End If
            Case Is < Ver_App
                E_Data.Sql_Command(Frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & Replace(RALVELIN_Public.Mdl_EncryptStr(Ver_App, Update_Enc), "'", "''") & "' ")
                E_Data.Delete_TMP_View()
        End Select
        ' A string comparison orders yyyy/mm/dd dates correctly, and the stored date is only ever
        ' raised, never lowered.
        If cDate_Setting < cDate_update Then
            E_Data.Sql_Command(Frm_ST_Load, "Update Setting Set UPD11 ='" & Replace(RALVELIN_Public.Mdl_EncryptStr(cDate_update, Update_Enc), "'", "''") & "' ")
        End If
        Return True
    End Function
End Module
