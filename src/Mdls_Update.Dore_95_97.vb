' Brings a SQL Server database's schema and stored objects up to date by running SQL steps gated
' by date thresholds. Each function takes the last update date as a zero-padded "yyyy/mm/dd"
' string and runs every block whose threshold is later than it, in ascending threshold order. Each
' statement goes to E_Data.Sql_Command along with Frm_ST_Load, and some scripts are read from text
' held on that form's controls. Dates are compared as plain strings, which orders them correctly
' only because every part is fixed-width. Each function returns a date string.
Partial Module Mdls_Update
    ''' <summary>
    ''' Blocks are cumulative: for Update_Date "1396/01/20", the checks against "1395/02/20" through
    ''' "1396/01/18" are false, while every block from "1396/01/21" onward runs. Later blocks rely
    ''' on earlier ones; for example, the constraint swap at "1396/08/20" needs HS_Open from
    ''' "1396/08/11".
    ''' </summary>
    Function Mdl_Setting_Update_Dore_95(ByVal Update_Date As String, ByVal cCode_Dore As String) As String
        If Update_Date < "1395/02/20" Then
            ' Runs the form-held A_Mojody_List script as is, then the A_Mojody_List_TB script with
            ' "Create VIEW " turned into "Alter VIEW ". The second script therefore redefines an
            ' existing view. Replace is case-sensitive, so only that exact spelling is swapped.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List.Text, True, "")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List_TB.Text.Replace("Create VIEW ", "Alter VIEW "), True, "")
            ' Backfills only rows whose Price_M is still 0, for example Price 1000 and Takhfif 100
            ' give 900. Rows with a nonzero Price_M keep their value.
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Faktor_DTL Set Price_M = Price-Takhfif Where Price_M = 0", True, "")
        End If
        If Update_Date < "1395/09/20" Then
            ' Not Null with a default fills every existing row, so these range columns start as
            ' '1' and '9999'. They are stored as text.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_Setting Add Sanad_Start varchar(100) Not Null Default('1')", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_Setting Add Sanad_End varchar(100) Not Null Default('9999')", True, "")
        End If
        If Update_Date < "1395/10/10" Then
            E_Data.Sql_Command(Frm_ST_Load, "EXECUTE sp_rename N'dbo.User_Email', N'Email_User', 'OBJECT' ", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "EXECUTE sp_rename N'dbo.Server_Email', N'Email_Server', 'OBJECT' ", True, "")
        End If
        If Update_Date < "1395/10/15" Then
            ' Existing rows all receive 1. The primary key in the next statement can only be
            ' created while the values are distinct, which holds when the table has at most one
            ' row.
            E_Data.Sql_Command(Frm_ST_Load, "Alter table SMS_I_Setting add Code_I_Setting int NOT NULL default(1)", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.SMS_I_Setting ADD CONSTRAINT PK_SMS_I_Setting PRIMARY KEY CLUSTERED (Code_I_Setting) ON [PRIMARY]", True, "")
            ' The function returns its second argument unchanged and does not use the first.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[HashCode] (@Code_1 varchar(50),@Code_2 int)  RETURNS int AS BEGIN Return  @Code_2 END", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table SMS_Send Add SMS_Copy Varchar(50) Null", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table SMS_Recive Add SMS_Copy Varchar(50) Null", True, "")

            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Kala Add Price_Pish_2 int Not Null Default(0),Price_Pish_3 int Not Null Default(0)", True, "")
        End If
        If Update_Date < "1395/11/20" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_Setting Add IS_Sanad_List Tinyint Not Null Default(0) ", True, "")
        End If
        If Update_Date < "1396/01/18" Then
            ' Existing rows get the time each ALTER runs, because getdate() is the default for a
            ' Not Null column.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_Sanad Add Date_Update Smalldatetime Not Null Default(getdate())", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sanad Add Date_Update Smalldatetime Not Null Default(getdate())", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Add Date_Update Smalldatetime Not Null Default(getdate())", True, "")
        End If
        If Update_Date < "1396/01/21" Then
            ' Reapplies the same view script pair as the "1395/02/20" block, so a database updated
            ' after that date still gets the current view definitions.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List.Text, True, "")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List_TB.Text.Replace("Create VIEW ", "Alter VIEW "), True, "")
        End If
        If Update_Date < "1396/02/10" Then
            ' The four columns are nullable, so the WITH CHECK foreign keys that follow pass on
            ' existing rows. Each statement both adds a constraint and enables it. The columns
            ' must exist before these statements run.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_HBank Add Code_H_PG varchar(25) NULL,Code_SF_PG int NULL,Code_H_DG varchar(25) NULL,Code_SF_DG int NULL", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_HBank  WITH CHECK ADD  CONSTRAINT [FK_K_HBank_H_Hesab_PG] FOREIGN KEY(Code_H_PG) REFERENCES [dbo].[H_Hesab] ([Code_H])  ALTER TABLE K_HBank CHECK CONSTRAINT [FK_K_HBank_H_Hesab_PG]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_HBank  WITH CHECK ADD  CONSTRAINT [FK_K_HBank_H_Hesab_DG] FOREIGN KEY(Code_H_DG) REFERENCES [dbo].[H_Hesab] ([Code_H])  ALTER TABLE K_HBank CHECK CONSTRAINT [FK_K_HBank_H_Hesab_DG]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_HBank  WITH CHECK ADD  CONSTRAINT [FK_K_HBank_H_Sarfasl_PG] FOREIGN KEY(Code_SF_PG) REFERENCES [dbo].[H_Sarfasl] ([Code_SF])  ALTER TABLE K_HBank CHECK CONSTRAINT [FK_K_HBank_H_Sarfasl_PG]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_HBank  WITH CHECK ADD  CONSTRAINT [FK_K_HBank_H_Sarfasl_DG] FOREIGN KEY(Code_SF_DG) REFERENCES [dbo].[H_Sarfasl] ([Code_SF])  ALTER TABLE K_HBank CHECK CONSTRAINT [FK_K_HBank_H_Sarfasl_DG]", True, "")
        End If
        If Update_Date < "1396/02/12" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Add Code_H_DG varchar(25) NULL,Code_SF_DG int NULL", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_Sandogh  WITH CHECK ADD  CONSTRAINT [FK_K_Sandogh_H_Hesab_DG] FOREIGN KEY(Code_H_DG) REFERENCES [dbo].[H_Hesab] ([Code_H])  ALTER TABLE K_Sandogh CHECK CONSTRAINT [FK_K_Sandogh_H_Hesab_DG]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_Sandogh  WITH CHECK ADD  CONSTRAINT [FK_K_Sandogh_H_Sarfasl_DG] FOREIGN KEY(Code_SF_DG) REFERENCES [dbo].[H_Sarfasl] ([Code_SF])  ALTER TABLE K_Sandogh CHECK CONSTRAINT [FK_K_Sandogh_H_Sarfasl_DG]", True, "")
        End If
        If Update_Date < "1396/04/15" Then 'SMS
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table SMS_Send Add Noe_CRM Smallint Null", True, "")
        End If
        If Update_Date < "1396/07/10" Then
            ' The table must exist before the two foreign keys below can be added to it. Code_K
            ' links to A_T_Kala and Code_User links to User_Setting.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_Price_List]([ID_Price] [int] IDENTITY(1,1) NOT NULL,[Code_K] [int] NOT NULL,[Price_1] [money] NOT NULL,[Price_2] [money] NOT NULL,	[Price_3] [money] NOT NULL,	[Date_AZ] [char](10) NOT NULL,	[Date_Ta] [char](10) NOT NULL,	[Code_User] [int] NOT NULL,	[BGN] [tinyint] NOT NULL,	[Date_Update] [smalldatetime] NOT NULL DEFAULT (getdate()), CONSTRAINT [PK_A_Price_List] PRIMARY KEY CLUSTERED ([ID_Price] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Price_List]  WITH CHECK ADD  CONSTRAINT [FK_A_Price_List_A_T_Kala] FOREIGN KEY([Code_K]) REFERENCES [dbo].[A_T_Kala] ([Code_K]) ALTER TABLE [dbo].[A_Price_List] CHECK CONSTRAINT [FK_A_Price_List_A_T_Kala]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Price_List]  WITH CHECK ADD  CONSTRAINT [FK_A_Price_List_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[A_Price_List] CHECK CONSTRAINT [FK_A_Price_List_User_Setting]", True, "")
        End If
        If Update_Date < "1396/07/15" Then
            ' Creates Get_A_Price with a minimal body, so an object with that name exists before
            ' the form-held txt_Get_A_Price script runs.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION Get_A_Price(@Code_K Int,@Noe Tinyint,@Date_ varchar(10)) RETURNS Int AS BEGIN  Return 0 END", True, "")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_Get_A_Price.Text, True, "")
        End If
        If Update_Date < "1396/07/16" Then
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_HS_Sanad_BGM ON dbo.HS_Sanad (BGM)  ON [PRIMARY]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_HS_Sanad_Date_S ON dbo.HS_Sanad (Date_S) ON [PRIMARY]", True, "")
        End If
        If Update_Date < "1396/07/29" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List.Text, True, "")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List_TB.Text.Replace("Create VIEW ", "Alter VIEW "), True, "")
        End If
        If Update_Date < "1396/08/11" Then
            ' HS_Open is created without a primary key. Its two foreign keys tie each row to a
            ' user and to an HS_Sanad row.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE dbo.HS_Open(Code_S int NOT NULL,Code_User int Not Null,Date_Update smalldatetime Not Null Default GetDate() )  ON [PRIMARY]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Open]  WITH CHECK ADD  CONSTRAINT [FK_HS_Open_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[HS_Open] CHECK CONSTRAINT [FK_HS_Open_User_Setting]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Open]  WITH CHECK ADD  CONSTRAINT [FK_HS_Open_HS_Sanad] FOREIGN KEY([Code_S]) REFERENCES [dbo].HS_Sanad ([Code_S]) ALTER TABLE [dbo].[HS_Open] CHECK CONSTRAINT [FK_HS_Open_HS_Sanad]", True, "")
        End If
        If Update_Date < "1396/08/20" Then
            ' The constraint name from "1396/08/11" must be dropped before it can be reused. The
            ' new version adds ON UPDATE CASCADE, so a changed HS_Sanad.Code_S carries over to
            ' HS_Open. For a database older than "1396/08/11", both blocks run in order.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Open] Drop CONSTRAINT [FK_HS_Open_HS_Sanad] ", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Open]  With CHECK ADD  CONSTRAINT [FK_HS_Open_HS_Sanad] FOREIGN KEY([Code_S]) REFERENCES [dbo].HS_Sanad ([Code_S]) On UPDATE CASCADE; ALTER TABLE [dbo].[HS_Open] CHECK CONSTRAINT [FK_HS_Open_HS_Sanad]", True, "")
        End If
        If Update_Date < "1396/10/23" Then
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE  HS_Setting Add Noe_Sanad_Auto tinyint Not Null Default(0) ", True, "")
        End If
        If Update_Date < "1396/10/24" Then
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_K_Sanad_Code_VC ON dbo.K_Sanad (Code_VC)  ON [PRIMARY]", True, "")
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_K_Variz_Code_KS ON dbo.K_Variz (Code_KS)  ON [PRIMARY]", True, "")
        End If
        ' The returned date is later than every threshold here, so passing it back as Update_Date
        ' would skip every block in this function. It is earlier than all thresholds in
        ' Mdl_Setting_Update_Dore_97.
        Return "1397/01/08"
    End Function
    ''' <summary>
    ''' Uses the same gating as Mdl_Setting_Update_Dore_95, with thresholds from "1397/01/19" to
    ''' "1397/10/01".
    ''' </summary>
    Function Mdl_Setting_Update_Dore_97(ByVal Update_Date As String, ByVal cCode_Dore As String) As String
        If Update_Date < "1397/01/19" Then
            ' ALTER requires Delete_All_Data to exist already. The procedure first nulls link
            ' columns in HS_SSanad and K_Sanad, then deletes child tables before their parents:
            ' HS_Open before HS_Sanad, A_Faktor_DTL before A_Faktor, and HS_Tankhah_Dtl before
            ' HS_Tankhah. This order keeps foreign keys such as FK_HS_Open_HS_Sanad from blocking
            ' the deletes.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Procedure [dbo].[Delete_All_Data]  As Update HS_SSanad Set Code_FA = null,Code_KS = null ,ID_SH = null ,ID_Mach = null Update K_Sanad Set Code_Check = null,Code_KN = null,Code_VR  = null,Code_VC = Null ,Code_PS =NULL,Code_HB =NULL ,Code_KI = Null Delete From HS_Mach	Delete From HS_Open  Delete From HS_Sanad  Delete From K_Poshtiban	Delete From K_Check_S	Delete From K_Naghd	Delete From K_V_Check	Delete From K_Variz	Delete From K_Internet Delete From K_Sanad	Delete From K_SSanad	Delete From A_Price_List	Delete From A_Vizit	Delete From A_Tolid_DTL	Delete From A_Tolid	Delete From A_Hazine	Delete From A_Faktor_DTL	Delete From A_Faktor Delete From A_Tabdil_DTL  Delete From A_Tabdil Delete From K_Daste Delete From KH_Khadamat Delete From A_Rialy Delete From SMS_Recive Delete From SMS_Send Delete From User_Opr Delete From HS_Tankhah_Dtl Delete From HS_Tankhah ", True, "")
        End If
        If Update_Date < "1397/02/22" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TXT_PR_Forosh_Kharid.Text, True, "")
        End If
        If Update_Date < "1397/02/24" Then
            ' Only the A_Mojody_List script is rerun here. The A_Mojody_List_TB alteration used in
            ' earlier blocks is not repeated.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List.Text, True, "")
        End If
        If Update_Date < "1397/10/01" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Def_BGN Tinyint Not Null Default(1)", True, "")
        End If

        ' The return value equals the last threshold. Because the checks use strict less-than,
        ' passing it back runs no block, including the "1397/10/01" one.
        Return "1397/10/01"
    End Function
End Module
