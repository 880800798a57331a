' Brings database schemas up to date in steps, each guarded by a Persian-calendar date string. A
' step runs only when the stored update date is earlier than the step's date. The two per-period
' functions receive the last applied date and run their SQL through E_Data. They return a date
' string that marks how far they have upgraded. Mdl_Setting_Update_Master works on the shared
' database through ESH_SData. If the Setting table is missing, it creates and seeds it, then reads
' and decrypts the stored update date and version, runs the pending steps, reconciles the version,
' and finally writes back the new update date.
Partial Module Mdls_Update




    ''' <summary>
    ''' Update_Date is compared as a plain string. This orders correctly only because every date is
    ''' zero-padded "yyyy/mm/dd". For example, "1400/12/29" &lt; "1401/01/20" is True, so the first
    ''' block runs, while "1401/01/20" itself skips it. cCode_Dore is not read here.
    ''' </summary>
    Public Function Mdl_Setting_Update_Dore_401(ByVal Update_Date As String, ByVal cCode_Dore As String) As String
        If Update_Date < "1401/01/20" Then

            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_HS_SSanad_Code_S ON dbo.HS_SSanad (Code_S)  ON [PRIMARY]")
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_HS_Sanad_Code_Shobe ON dbo.HS_Sanad (Code_Shobe)  ON [PRIMARY]")
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_A_Faktor_Code_Shobe ON dbo.A_Faktor (Code_Shobe)  ON [PRIMARY]")
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_A_Faktor_Noe_F ON dbo.A_Faktor (Noe_F)  ON [PRIMARY]")

            ' The old foreign key is dropped before the new one is added under the same name;
            ' otherwise the ADD would fail on a duplicate constraint name. The new key cascades
            ' changes of A_Faktor.Code_F into HS_SSanad.Code_FA, but a delete that still has
            ' referencing rows is refused.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.HS_SSanad DROP CONSTRAINT FK_HS_SSanad_A_Faktor")
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.HS_SSanad ADD CONSTRAINT FK_HS_SSanad_A_Faktor FOREIGN KEY (Code_FA ) REFERENCES dbo.A_Faktor (Code_F) ON UPDATE  CASCADE  ON DELETE  NO ACTION ")

        End If


        If Update_Date < "1401/09/16" Then

            'A_Tolid
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_Tolid_Formula]([Code_TF] [int] NOT NULL,[Name_TF] [varchar](100) NOT NULL,[Code_User] [int] NOT NULL,[ID_SYS] [smallint] NOT NULL,[BGN] [tinyint] NOT NULL,Level_U smallint ,[Code_Shobe] [int] NULL, " &
" CONSTRAINT [PK_A_Tolid_Formula] PRIMARY KEY CLUSTERED  ([Code_TF] ASC) ON [PRIMARY]) ON [PRIMARY]")

            ' Each of these batches adds a constraint WITH CHECK, which validates existing rows,
            ' and then re-enables it with CHECK CONSTRAINT in the same command string.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tolid_Formula]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_Formula_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User])" &
" ALTER TABLE [dbo].[A_Tolid_Formula] CHECK CONSTRAINT [FK_A_Tolid_Formula_User_Setting]")


            ' ID_FTF is an identity column, so detail rows get their key from the server. Code_TF
            ' ties each row to its formula header.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_Tolid_Formula_DTL]([ID_FTF] [int] IDENTITY(1,1) NOT NULL,[Code_TF] [int] NOT NULL,[Code_AN] [int] NOT NULL,[Code_K] [int] NOT NULL," &
"[Num_F] [real] NOT NULL,[Price_M] [money] NULL, CONSTRAINT [PK_A_Tolid_Formula_DTL] PRIMARY KEY CLUSTERED ([ID_FTF] ASC) ON [PRIMARY] ) ON [PRIMARY]")


            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tolid_Formula_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_Formula_DTL_A_T_Anbar] FOREIGN KEY([Code_AN])" &
" REFERENCES [dbo].[A_T_Anbar] ([Code_AN])" &
" ALTER TABLE [dbo].[A_Tolid_Formula_DTL] CHECK CONSTRAINT [FK_A_Tolid_Formula_DTL_A_T_Anbar]")

            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tolid_Formula_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_Formula_DTL_A_T_Kala] FOREIGN KEY([Code_K])" &
" REFERENCES [dbo].[A_T_Kala] ([Code_K])" &
" ALTER TABLE [dbo].[A_Tolid_Formula_DTL] CHECK CONSTRAINT [FK_A_Tolid_Formula_DTL_A_T_Kala]")

            ' Deleting a formula header, or changing its Code_TF, cascades to all of its detail
            ' rows.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tolid_Formula_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_Formula_DTL_A_Tolid] FOREIGN KEY([Code_TF])" &
" REFERENCES [dbo].[A_Tolid_Formula] ([Code_TF]) ON UPDATE CASCADE" &
" ON DELETE CASCADE" &
" ALTER TABLE [dbo].[A_Tolid_Formula_DTL] CHECK CONSTRAINT [FK_A_Tolid_Formula_DTL_A_Tolid]")


        End If

        ' The same date is returned whether or not any block ran. This is the date of the last
        ' block in this function.
        Return "1401/09/16"
    End Function

    Public Function Mdl_Setting_Update_Dore_402(ByVal Update_Date As String, ByVal cCode_Dore As String) As String

        If Update_Date < "1402/07/13" Then
            ' Widens ID_SYS to BIGINT in place. The column stays NOT NULL.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE HS_Sanad ALTER COLUMN ID_SYS BIGINT NOT NULL")

        End If

        If Update_Date < "1403/04/25" Then
            ' ALTER FUNCTION assumes H_Name_Sarfasl already exists. When no H_sarfasl row matches
            ' @Code_SF, @NS stays NULL and the function returns an empty string instead.
            MdlsPoblic.E_Data.Sql_Command(Frm_ST_Load, "ALTER FUNCTION [dbo].[H_Name_Sarfasl](@Code_SF Int) RETURNS varchar(150) AS BEGIN " & vbCrLf &
"            declare @NS varchar(150)" & vbCrLf &
"            select @NS = Name_Sf From H_sarfasl Where Code_SF = @Code_Sf" & vbCrLf &
"            return isnull(@NS,'')" & vbCrLf &
"            END")
        End If

        ' The returned date, "1404/02/01", is later than this function's last guard date,
        ' "1403/04/25".
        Return "1404/02/01"
    End Function

    Public Function Mdl_Setting_Update_Master() As Boolean
        ' These are the baseline values seeded into a new Setting row. With them, every
        ' date-guarded block below runs on a fresh database.
        Dim Update_Last_Dir_Data = "1389/01/01"
        Dim UPD_Min_Version = "1.00.000.0000"

        ' Find_Data returning Nothing is taken to mean that no sysobjects entry exists for
        ' Setting.
        If MdlsPoblic.ESH_SData.Find_Data(Frm_ST_Load, "Select xtype from dbo.sysobjects where id = object_id(N'[dbo].[Setting]')") = Nothing Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Setting]([Code_Set] [int] NOT NULL,[Titr_Report] [varchar](100) COLLATE Arabic_CI_AS NOT NULL," & vbTab &
"[UPD11] [varchar](50) COLLATE Arabic_CI_AS NOT NULL," & vbTab &
"[UPV12] [varchar](50) COLLATE Arabic_CI_AS NOT NULL," & vbTab &
"[Date_Set] [datetime] NOT NULL,[Back_Dir] [varchar](200) NOT NULL,[Back_Auto] [bit] NOT NULL," & vbTab &
"[Back_Client] [bit] NOT NULL," & vbTab &
"[Back_Sub] [bit] NOT NULL," & vbTab &
"[Back_Enc] [bit] NOT NULL," & vbTab &
"[Back_Pass] [varchar](200) NOT NULL,Is_Graphic bit Not Null, CONSTRAINT [PK_Setting] PRIMARY KEY CLUSTERED ([Code_Set] ASC )WITH (IGNORE_DUP_KEY = OFF) ON [PRIMARY] ) ON [PRIMARY]")


            ' UPD11 and UPV12 are stored encrypted with Update_Enc. They must be decrypted with
            ' the same key when they are read back below.
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Insert into Setting (Code_Set,Titr_Report,UPD11,UPV12,Date_Set,Back_Dir,Back_Auto,Back_Client,Back_Sub,Back_Enc,Back_Pass,Is_Graphic) values " &
" ( 1,'شرکت نمونه','" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(Update_Last_Dir_Data, Update_Enc) &
"','" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(UPD_Min_Version, Update_Enc) & "',getdate(),'E:\Sytetia\Back UP',1,1,1,0,'',1)")

        End If

        Dim Update_Dir_Data As String, UPD_Version_Data As String = UPD_Min_Version, UPD_Version As String, Last_Update As String

        ' The query selects two columns: UPD11 comes back as the return value, and UPV12 is taken
        ' through UPD_Version_Data, which starts out as the minimum version.
        Update_Dir_Data = MdlsPoblic.ESH_SData.Find_Dual_Data(Frm_ST_Load, "Select UPD11,UPV12 From Setting", UPD_Version_Data)

        Update_Dir_Data = MdlsPoblic.ESH_Public.Mdl_DecryptStr(Update_Dir_Data, Update_Enc)
        UPD_Version_Data = MdlsPoblic.ESH_Public.Mdl_DecryptStr(UPD_Version_Data, Update_Enc)

        ' From here on, the blocks are in ascending date order, so an older database passes
        ' through each step in sequence. Because the comparison is a string comparison, the stored
        ' date must also be in the "yyyy/mm/dd" form.
        If Update_Dir_Data < "1390/04/10" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table E_Company Add ADD_Comp Varchar(200)")
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update E_Company Set ADD_Comp = ''")
        End If


        If Update_Dir_Data < "1390/04/11" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "CREATE PROCEDURE PR_KillUser (@dbname varchar(100))  AS BEGIN  Declare @spid int " & vbTab &
"Select @spid = min(spid) from master.dbo.sysprocesses " & vbTab &
"where dbid = db_id(@dbname) " & vbTab &
"While @spid Is Not Null " & vbTab &
"Begin " & vbTab & vbTab &
"   Execute ('Kill ' + CONVERT(varchar(10), @spid)) " & vbTab & vbTab &
"   Select @spid = min(spid) from master.dbo.sysprocesses " & vbTab & vbTab &
"   where dbid = db_id(@dbname) and spid > @spid " & vbTab &
"End END")
        End If
        If Update_Dir_Data < "1391/04/31" Then
            ' The new columns are added as nullable and filled with empty strings before Tel_Comp
            ' is made NOT NULL. Without the fill, the ALTER COLUMN would fail on rows that already
            ' exist.
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table E_Company Add Tel_Comp varchar(20),Fax_Comp varchar(20),Serial_Comp varchar(20),Post_Comp varchar(10),Sabt_Comp varchar(10),Meli_Comp varchar(15)")
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update E_Company Set Tel_Comp='',Fax_Comp='',Serial_Comp='',Post_Comp='',Sabt_Comp='',Meli_Comp=''")
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table E_Company Alter Column Tel_Comp varchar(20) Not Null")
        End If
        If Update_Dir_Data < "1391/05/01" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table Setting Add sysObj varchar(50) Null,sysid tinyint Null")

            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update Setting Set sysid= 1,sysObj='" & MdlsPoblic.ESH_Public.Mdl_EncryptStr("1391/04/01", Update_Enc) & "'")
        End If
        If Update_Dir_Data < "1393/10/10" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table E_Dore Add Db_Name Varchar(50) Not Null default('')")
        End If

        If Update_Dir_Data < "1397/01/08" Then
            ' The SQL that runs here is whatever text the txt_New_Doreh box holds on Frm_ST_Load.
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_New_Doreh.Text)
        End If


        If Update_Dir_Data < "1397/05/20" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table E_Company Add Name_Group Varchar(50) Not Null default('')")
        End If

        If Update_Dir_Data < "1397/07/24" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Alter Table Setting Add IS_Wait Bit Not Null Default(1)")
        End If

        If Update_Dir_Data < "1398/02/15" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update Setting Set UPD11 ='" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(Replace(My.Application.Info.Version.ToString, ".", ""), Update_Enc) & "' ")
        End If

        If Update_Dir_Data < "1398/07/15" Then
            MdlsPoblic.ESH_SData.ExecuteNonquery(Frm_ST_Load, "ALTER TABLE Setting Add UIS5 Varchar(100),UIS6 Varchar(100)")
        End If

        If Update_Dir_Data < "1398/10/01" Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(Replace(My.Application.Info.Version.ToString, ".", ""), Update_Enc) & "' ")
        End If


        Last_Update = "1398/10/01"

        UPD_Version = Replace(My.Application.Info.Version.ToString, ".", "")

        ' The versions are compared as strings. If the stored value is "1235" and the running
        ' value is "1234", the first case fires and the user is warned. If the stored value is
        ' lower, UPV12 is raised to the running version. If the two are equal, nothing happens.
        Select Case UPD_Version_Data
            Case Is > UPD_Version
                ' Unless Isme is set, any answer other than Yes ends the application at once
                ' through End.
                If MdlUser.Isme = False Then If E_Error.MDL_MsgBox("نسخه نرم افزار شما قديمي تر از بانك اطلاعاتي شماست آيا ادامه مي دهيد؟", ESH.Error.ESH_Error.Noe_Msgbox.msgwarning, "اخطار نسخه نرم افزار") <> MsgBoxResult.Yes Then End

            Case Is < UPD_Version

                MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(UPD_Version, Update_Enc) & "' ")

        End Select


        ' The stored update date only moves forward: it is rewritten only when it is older than
        ' Last_Update.
        If Update_Dir_Data < Last_Update Then
            MdlsPoblic.ESH_SData.Sql_Command(Frm_ST_Load, "Update Setting Set UPD11 ='" & MdlsPoblic.ESH_Public.Mdl_EncryptStr(Last_Update, Update_Enc) & "' ")
        End If

        ' Date_Update is not declared in this module. It is given the latest date this function
        ' upgrades to.
        Date_Update = Last_Update

    End Function

End Module
