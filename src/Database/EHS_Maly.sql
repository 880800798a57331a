-- One financial period's database (EHS_Maly_<company>_<period>), before the program's own updates:
-- Mdl_Setting_Update_Dore (Mdls_Update*.vb) then adds the Setting table, the later tables and
-- columns, and alters what is here. Keys and defaults carry the names those updates drop.
CREATE TABLE [dbo].[User_Setting]([Code_User] [int] NOT NULL,[Name_User] [varchar](50) NOT NULL,[Pass] [varchar](250) NULL,[ID_S] [varchar](250) NOT NULL,
 [EN_H] [varchar](250) NULL,[EN_A] [varchar](250) NULL,[EN_K] [varchar](250) NULL,[PLW] [varchar](250) NULL,[LVU] [varchar](50) NULL,[Pic_User] [image] NULL,[EN_M] [varchar](250) NULL,
 CONSTRAINT [PK_User_Setting] PRIMARY KEY CLUSTERED ([Code_User] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[User_ShortCut]([ID_SC] [int] IDENTITY(1,1) NOT NULL,[Code_User] [int] NOT NULL,[Name_SC] [varchar](50) NOT NULL,[Noe_SC] [smallint] NOT NULL,[Caption_SC] [varchar](100) NOT NULL,[Color_SC] [int] NOT NULL,[Top_SC] [int] NOT NULL,[Left_SC] [int] NOT NULL,[Width_SC] [int] NOT NULL,[Height_SC] [int] NOT NULL,
 CONSTRAINT [PK_User_ShortCut] PRIMARY KEY CLUSTERED ([ID_SC] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[User_ShortCut]  WITH CHECK ADD  CONSTRAINT [FK_User_ShortCut_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE ON DELETE CASCADE
GO
CREATE TABLE [dbo].[H_Sotoh]([Code_Sath] [tinyint] NOT NULL,[Name_Sath] [varchar](50) NOT NULL,[Len_Sath] [tinyint] NOT NULL,[Color_Sath] [int] NOT NULL,
 CONSTRAINT [PK_H_Sotoh] PRIMARY KEY CLUSTERED ([Code_Sath] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[H_Groh]([Code_Groh] [int] NOT NULL,[Name_Groh] [varchar](50) NOT NULL,[Noe_Groh] [tinyint] NOT NULL,
 CONSTRAINT [PK_H_Groh] PRIMARY KEY CLUSTERED ([Code_Groh] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[H_Hesab]([Code_H] [varchar](25) NOT NULL,[Name_H] [varchar](100) NOT NULL,[Code_GH] [varchar](25) NOT NULL,[Code_HT] [varchar](25) NOT NULL,[Code_Sath] [tinyint] NOT NULL,[Code_Groh] [int] NULL,
 CONSTRAINT [PK_H_Hesab] PRIMARY KEY CLUSTERED ([Code_H] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[H_Hesab]  WITH CHECK ADD  CONSTRAINT [FK_H_Hesab_H_Groh] FOREIGN KEY([Code_Groh]) REFERENCES [dbo].[H_Groh] ([Code_Groh]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[H_Sarfasl_Groh]([ID_H_SFG] [int] NOT NULL,[Name_H_SFG] [varchar](50) NOT NULL,
 CONSTRAINT [PK_H_Sarfasl_Groh] PRIMARY KEY CLUSTERED ([ID_H_SFG] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[H_Sarfasl_Raste]([ID_H_SFR] [int] NOT NULL,[Name_H_SFR] [varchar](50) NOT NULL,
 CONSTRAINT [PK_H_Sarfasl_Raste] PRIMARY KEY CLUSTERED ([ID_H_SFR] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[H_Sarfasl]([Code_SF] [int] NOT NULL,[Name_SF] [varchar](100) NOT NULL,[IS_SFM] [tinyint] NOT NULL,[LName_SF] [varchar](50) NULL,[Fame_SF] [varchar](50) NULL,
 [Company_SF] [varchar](100) NULL,[Tel_SF] [varchar](50) NULL,[Tel2_SF] [varchar](50) NULL,[Fax_SF] [varchar](50) NULL,[Mobile_SF] [varchar](15) NULL,[Add_1_SF] [varchar](200) NULL,[Add_2_SF] [varchar](200) NULL,
 [ID_H_SFG] [int] NULL,[ID_H_SFR] [int] NULL,
 CONSTRAINT [PK_H_Sarfasl] PRIMARY KEY CLUSTERED ([Code_SF] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[H_Sarfasl]  WITH CHECK ADD  CONSTRAINT [FK_H_Sarfasl_H_Sarfasl_Groh] FOREIGN KEY([ID_H_SFG]) REFERENCES [dbo].[H_Sarfasl_Groh] ([ID_H_SFG]) ON UPDATE CASCADE
GO
ALTER TABLE [dbo].[H_Sarfasl]  WITH CHECK ADD  CONSTRAINT [FK_H_Sarfasl_H_Sarfasl_Raste] FOREIGN KEY([ID_H_SFR]) REFERENCES [dbo].[H_Sarfasl_Raste] ([ID_H_SFR]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[H_Sarfasl_H]([Code_SF] [int] NOT NULL,[Code_H] [varchar](25) NOT NULL,[HL] [varchar](40) NOT NULL,
 CONSTRAINT [PK_H_Sarfasl_H] PRIMARY KEY CLUSTERED ([HL] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[H_Sarfasl_H]  WITH CHECK ADD  CONSTRAINT [FK_H_Sarfasl_H_H_Sarfasl] FOREIGN KEY([Code_SF]) REFERENCES [dbo].[H_Sarfasl] ([Code_SF]) ON UPDATE CASCADE ON DELETE CASCADE
GO
ALTER TABLE [dbo].[H_Sarfasl_H]  WITH CHECK ADD  CONSTRAINT [FK_H_Sarfasl_H_H_Hesab] FOREIGN KEY([Code_H]) REFERENCES [dbo].[H_Hesab] ([Code_H]) ON UPDATE CASCADE ON DELETE CASCADE
GO
CREATE TABLE [dbo].[H_Project]([Code_Pr] [smallint] NOT NULL,[Name_Pr] [varchar](50) NOT NULL,
 CONSTRAINT [PK_H_Project] PRIMARY KEY CLUSTERED ([Code_Pr] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[H_Hazineh]([Code_Hz] [smallint] NOT NULL,[Name_Hz] [varchar](50) NOT NULL,
 CONSTRAINT [PK_H_Hazineh] PRIMARY KEY CLUSTERED ([Code_Hz] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[HS_Sanad]([Code_S] [int] NOT NULL,[Date_S] [varchar](10) NOT NULL,[Sharh_S] [varchar](250) NOT NULL,[Code_User] [int] NOT NULL,[BGN] [tinyint] NOT NULL,[BGM] [tinyint] NOT NULL,
 [Source] [tinyint] NOT NULL,[Level_U] [tinyint] NOT NULL,[ID_SYS] [int] NOT NULL,
 CONSTRAINT [PK_HS_Sanad] PRIMARY KEY CLUSTERED ([Code_S] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[HS_Sanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_Sanad_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[HS_Mach]([ID_Mach] [int] NOT NULL,[Date_Mach] [smalldatetime] NULL,
 CONSTRAINT [PK_HS_Mach] PRIMARY KEY CLUSTERED ([ID_Mach] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_Masol]([Code_A_Masol] [int] NOT NULL,[Name_A_Masol] [varchar](50) NOT NULL,
 CONSTRAINT [PK_A_Masol] PRIMARY KEY CLUSTERED ([Code_A_Masol] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
-- Frm_A_T_Anbar inserts by position: code, name, keeper, kind, note, BGN, a text column, and the
-- branch that Mdl_Setting_Update_Dore_98 adds.
CREATE TABLE [dbo].[A_T_Anbar]([Code_AN] [int] NOT NULL,[Name_AN] [varchar](50) NOT NULL,[Code_A_Masol] [int] NULL,[Noe_Anbar] [tinyint] NOT NULL,[Matn] [varchar](200) NULL,[BGN] [tinyint] NOT NULL,
 [Tel_AN] [varchar](50) NULL,[Date_BGN] [varchar](10) NULL,
 CONSTRAINT [PK_A_T_Anbar] PRIMARY KEY CLUSTERED ([Code_AN] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_T_Groh]([Code_A_Groh] [int] NOT NULL,[Name_A_Groh] [varchar](50) NOT NULL,[Code_A_GH] [int] NOT NULL,[NG] [varchar](200) NOT NULL,
 CONSTRAINT [PK_A_T_Groh] PRIMARY KEY CLUSTERED ([Code_A_Groh] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_T_Kaka_Noe]([Code_A_KNoe] [int] NOT NULL,[Name_A_KNoe] [varchar](50) NOT NULL,
 CONSTRAINT [PK_A_T_Kaka_Noe] PRIMARY KEY CLUSTERED ([Code_A_KNoe] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_T_Mohal]([Code_A_Mohal] [int] NOT NULL,[Name_A_Mohal] [varchar](50) NOT NULL,
 CONSTRAINT [PK_A_T_Mohal] PRIMARY KEY CLUSTERED ([Code_A_Mohal] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_Vahed]([Code_VH] [smallint] NOT NULL,[Name_VH] [varchar](50) NOT NULL,
 CONSTRAINT [PK_A_Vahed] PRIMARY KEY CLUSTERED ([Code_VH] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
-- Inserted by position: code, name, method, five account/heading pairs, BGN (Frm_A_T_Hesab).
CREATE TABLE [dbo].[A_T_Hesab]([Code_AT] [int] NOT NULL,[Name_AT] [varchar](50) NOT NULL,[Noe_AT] [tinyint] NOT NULL,
 [Code_H_MJ] [varchar](25) NULL,[Code_SF_MJ] [int] NULL,[Code_H_F] [varchar](25) NULL,[Code_SF_F] [int] NULL,[Code_H_Baha] [varchar](25) NULL,[Code_SF_Baha] [int] NULL,
 [Code_H_EMa] [varchar](25) NULL,[Code_SF_EMa] [int] NULL,[Code_H_ED] [varchar](25) NULL,[Code_SF_ED] [int] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_A_T_Hesab] PRIMARY KEY CLUSTERED ([Code_AT] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_T_Kala]([Code_K] [int] NOT NULL,[Name_K] [varchar](100) NOT NULL,[SN_K] [varchar](50) NULL,[Name_KE] [varchar](100) NULL,[Matn] [varchar](200) NULL,
 [Min_K] [real] NULL,[Max_K] [real] NULL,[Had_K] [real] NULL,[Code_VH] [smallint] NOT NULL,[Code_AT] [int] NULL,[Code_A_KNoe] [int] NULL,[Code_A_Groh] [int] NULL,[BGN] [tinyint] NOT NULL,[Code_A_Mohal] [int] NULL,
 CONSTRAINT [PK_A_T_Kala] PRIMARY KEY CLUSTERED ([Code_K] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_T_Kala]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Kala_A_T_Mohal] FOREIGN KEY([Code_A_Mohal]) REFERENCES [dbo].[A_T_Mohal] ([Code_A_Mohal])
GO
ALTER TABLE [dbo].[A_T_Kala]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Kala_A_Vahed] FOREIGN KEY([Code_VH]) REFERENCES [dbo].[A_Vahed] ([Code_VH]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[A_Vahed_K]([Code_KVH] [int] IDENTITY(1,1) NOT NULL,[Code_K] [int] NOT NULL,[Num_KVH] [int] NOT NULL,[Code_VH] [smallint] NOT NULL,[Zarib] [money] NOT NULL,[Tolerans] [tinyint] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_A_Vahed_K] PRIMARY KEY CLUSTERED ([Code_KVH] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Vahed_K]  WITH CHECK ADD  CONSTRAINT [FK_A_F_Vahed_A_T_Kala] FOREIGN KEY([Code_K]) REFERENCES [dbo].[A_T_Kala] ([Code_K])
GO
-- Inserted by position: code, name, account, heading, BGN (Frm_A_T_Hazine).
CREATE TABLE [dbo].[A_T_Hazine]([Code_AHZ] [int] NOT NULL,[Name_AHZ] [varchar](50) NOT NULL,[Code_H_Z] [varchar](25) NULL,[Code_SF_Z] [int] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_A_T_Hazine] PRIMARY KEY CLUSTERED ([Code_AHZ] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
-- Inserted by position: code, name, debit account and heading, credit account and heading, BGN.
CREATE TABLE [dbo].[A_T_Vizitor]([Code_AV] [int] NOT NULL,[Name_AV] [varchar](50) NOT NULL,[Code_H_B] [varchar](25) NULL,[Code_SF_B] [int] NULL,[Code_H_S] [varchar](25) NULL,[Code_SF_S] [int] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_A_T_Vizitor] PRIMARY KEY CLUSTERED ([Code_AV] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_Setting]([Sharh_A_Faktor_1] [varchar](100) NULL,[Sharh_A_Faktor_11] [varchar](100) NULL,[Sharh_A_Faktor_12] [varchar](100) NULL,[Sharh_A_Faktor_21] [varchar](100) NULL,
 [Sharh_A_Faktor_22] [varchar](100) NULL,[Sharh_A_Faktor_30] [varchar](100) NULL,[Sharh_A_K_Ebtal] [varchar](100) NULL,[Sharh_A_F_Ebtal] [varchar](100) NULL,[Noe_Barcode] [tinyint] NULL,[Len_Kala] [tinyint] NULL,
 [Code_H_K] [varchar](25) NOT NULL,[Code_SF_K] [int] NULL,[Code_H_F] [varchar](25) NOT NULL,[Code_SF_F] [int] NULL) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_Faktor]([Code_F] [int] NOT NULL,[Date_F] [varchar](10) NOT NULL,[SN_F] [varchar](12) NOT NULL,[Code_H] [varchar](25) NOT NULL,[Code_SF] [int] NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,
 [Level_U] [tinyint] NOT NULL,[Sharh_F] [varchar](100) NOT NULL,[Name_F] [varchar](50) NOT NULL,[Tavasot] [varchar](50) NOT NULL,[Tel] [varchar](11) NOT NULL,[Takhfif_F] [int] NOT NULL,[Code_User] [int] NOT NULL,
 [ID_SYS] [smallint] NOT NULL,[Noe_F] [tinyint] NOT NULL,[BGN] [tinyint] NOT NULL,[BGM] [tinyint] NOT NULL,[Price_Kol] [int] NOT NULL,[Code_F_B] [int] NULL,[Code_AN] [int] NULL,
 CONSTRAINT [PK_A_Faktor] PRIMARY KEY CLUSTERED ([Code_F] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Faktor] ADD  CONSTRAINT [DF_A_Faktor_Takhfif_F]  DEFAULT ((0)) FOR [Takhfif_F]
GO
ALTER TABLE [dbo].[A_Faktor] ADD  CONSTRAINT [DF_A_Faktor_Price_Kol]  DEFAULT ((0)) FOR [Price_Kol]
GO
ALTER TABLE [dbo].[A_Faktor] ADD  CONSTRAINT [DF_A_Faktor_BGM]  DEFAULT ((0)) FOR [BGM]
GO
ALTER TABLE [dbo].[A_Faktor]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_A_T_Anbar] FOREIGN KEY([Code_AN]) REFERENCES [dbo].[A_T_Anbar] ([Code_AN])
GO
ALTER TABLE [dbo].[A_Faktor]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_H_Hesab] FOREIGN KEY([Code_H]) REFERENCES [dbo].[H_Hesab] ([Code_H])
GO
ALTER TABLE [dbo].[A_Faktor]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE
GO
CREATE NONCLUSTERED INDEX [IX_A_Faktor] ON [dbo].[A_Faktor] ([Code_AN] ASC) ON [PRIMARY]
GO
CREATE TABLE [dbo].[A_Faktor_DTL]([ID_FF] [int] IDENTITY(1,1) NOT NULL,[Code_F] [int] NOT NULL,[Code_K] [int] NOT NULL,[Sharh_K] [varchar](100) NOT NULL,[Code_VH] [smallint] NOT NULL,
 [Num_F] [real] NOT NULL,[Zarib] [real] NOT NULL,[Price] [int] NOT NULL,[Takhfif] [money] NOT NULL,[Price_M] [money] NOT NULL,[Noe_FF] [smallint] NOT NULL,[ID_FF_B] [int] NULL,
 CONSTRAINT [PK_A_Faktor_DTL] PRIMARY KEY CLUSTERED ([ID_FF] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Faktor_DTL] ADD  CONSTRAINT [DF_A_Faktor_DTL_Takhfif]  DEFAULT ((0)) FOR [Takhfif]
GO
ALTER TABLE [dbo].[A_Faktor_DTL] ADD  CONSTRAINT [DF_A_Faktor_DTL_Zarib]  DEFAULT ((1)) FOR [Zarib]
GO
ALTER TABLE [dbo].[A_Faktor_DTL] ADD  CONSTRAINT [DF_A_Faktor_DTL_Price_M]  DEFAULT ((0)) FOR [Price_M]
GO
ALTER TABLE [dbo].[A_Faktor_DTL] ADD  CONSTRAINT [DF_A_Faktor_DTL_Noe_FF]  DEFAULT ((1)) FOR [Noe_FF]
GO
ALTER TABLE [dbo].[A_Faktor_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_DTL_A_Faktor] FOREIGN KEY([Code_F]) REFERENCES [dbo].[A_Faktor] ([Code_F]) ON UPDATE CASCADE ON DELETE CASCADE
GO
ALTER TABLE [dbo].[A_Faktor_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_DTL_A_T_Kala] FOREIGN KEY([Code_K]) REFERENCES [dbo].[A_T_Kala] ([Code_K])
GO
CREATE TABLE [dbo].[A_Hazine]([Code_FHZ] [int] IDENTITY(1,1) NOT NULL,[Code_F] [int] NOT NULL,[Code_AHZ] [int] NOT NULL,[Name_FHZ] [varchar](100) NOT NULL,[Ravesh] [tinyint] NOT NULL,
 [Darsad] [real] NOT NULL,[Noe] [tinyint] NOT NULL,[Price_H] [bigint] NOT NULL,
 CONSTRAINT [PK_A_Hazine] PRIMARY KEY CLUSTERED ([Code_FHZ] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Hazine]  WITH CHECK ADD  CONSTRAINT [FK_A_Hazine_A_T_Hazine] FOREIGN KEY([Code_AHZ]) REFERENCES [dbo].[A_T_Hazine] ([Code_AHZ]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[A_Vizit]([Code_FAV] [int] IDENTITY(1,1) NOT NULL,[Code_F] [int] NOT NULL,[Code_AV] [int] NOT NULL,[Ravesh] [tinyint] NOT NULL,[Darsad] [real] NOT NULL,[Noe] [tinyint] NOT NULL,[Vaset] [bigint] NULL,
 CONSTRAINT [PK_A_Vizit] PRIMARY KEY CLUSTERED ([Code_FAV] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Vizit]  WITH CHECK ADD  CONSTRAINT [FK_A_Vizit_A_T_Vizitor] FOREIGN KEY([Code_AV]) REFERENCES [dbo].[A_T_Vizitor] ([Code_AV]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[A_Tolid]([Code_T] [int] NOT NULL,[Date_T] [varchar](10) NOT NULL,[Code_AN] [int] NOT NULL,[Code_K] [int] NOT NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,
 [Sharh_T] [varchar](100) NOT NULL,[SN_T] [varchar](12) NOT NULL,[Num_K] [real] NOT NULL,[Code_User] [int] NOT NULL,[BGN] [tinyint] NOT NULL,[BGM] [tinyint] NOT NULL,[Noe_F] [tinyint] NOT NULL,[Level_U] [tinyint] NOT NULL,[ID_SYS] [smallint] NOT NULL,
 CONSTRAINT [PK_A_Tolid] PRIMARY KEY CLUSTERED ([Code_T] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Tolid] ADD  CONSTRAINT [DF_A_Tolid_BGM]  DEFAULT ((0)) FOR [BGM]
GO
ALTER TABLE [dbo].[A_Tolid]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_A_T_Anbar] FOREIGN KEY([Code_AN]) REFERENCES [dbo].[A_T_Anbar] ([Code_AN])
GO
ALTER TABLE [dbo].[A_Tolid]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_A_T_Kala] FOREIGN KEY([Code_K]) REFERENCES [dbo].[A_T_Kala] ([Code_K])
GO
CREATE TABLE [dbo].[A_Tolid_DTL]([ID_FT] [int] IDENTITY(1,1) NOT NULL,[Code_T] [int] NOT NULL,[Code_AN] [int] NOT NULL,[Code_K] [int] NOT NULL,[Num_F] [real] NOT NULL,
 [Code_AN2] [int] NULL,[Code_K2] [int] NULL,[Num_F2] [real] NULL,
 CONSTRAINT [PK_A_Tolid_DTL] PRIMARY KEY CLUSTERED ([ID_FT] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[A_Tolid_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Tolid_DTL_A_Tolid] FOREIGN KEY([Code_T]) REFERENCES [dbo].[A_Tolid] ([Code_T]) ON UPDATE CASCADE ON DELETE CASCADE
GO
CREATE TABLE [dbo].[K_Bank]([Code_K_Bank] [int] NOT NULL,[Name_K_Bank] [varchar](50) NOT NULL,
 CONSTRAINT [PK_K_Bank] PRIMARY KEY CLUSTERED ([Code_K_Bank] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[K_Noe]([Code_K_Noe] [tinyint] NOT NULL,[Name_K_Noe] [varchar](50) NOT NULL,
 CONSTRAINT [PK_K_Noe] PRIMARY KEY CLUSTERED ([Code_K_Noe] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[K_Setting]([Sharh_C_Sodor] [varchar](100) NULL,[Sharh_C_Pass] [varchar](100) NULL,[Sharh_C_Mafghod] [varchar](100) NULL,[Sharh_C_Barghasht] [varchar](100) NULL,
 [Sharh_V_Daryaft] [varchar](100) NULL,[Sharh_V_Vosol] [varchar](100) NULL,[Sharh_V_Mafghod] [varchar](100) NULL,[Sharh_V_Barghasht] [varchar](100) NULL,[Sharh_V_Kharj] [varchar](100) NULL,[Sharh_V_Hesab] [varchar](100) NULL,
 [Sharh_D_Naghd] [varchar](100) NULL,[Sharh_P_Naghd] [varchar](100) NULL,[Sharh_VR_Fish] [varchar](100) NULL) ON [PRIMARY]
GO
CREATE TABLE [dbo].[K_HBank]([Code_HB] [int] NOT NULL,[Num_HB] [varchar](50) NOT NULL,[Code_K_Bank] [int] NOT NULL,[Shobe_HB] [varchar](50) NULL,[Add_HB] [varchar](200) NULL,[SMS_HB] [varchar](50) NULL,[Parametr_HB] [varchar](50) NULL,
 [Code_H_MJ] [varchar](25) NOT NULL,[Code_SF_MJ] [int] NOT NULL,[Code_H_AP] [varchar](25) NULL,[Code_SF_AP] [int] NOT NULL,[Code_H_AD] [varchar](25) NULL,[Code_SF_AD] [int] NOT NULL,[Code_H_EN] [varchar](25) NULL,[Code_SF_EN] [int] NOT NULL,
 [BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_K_HBank] PRIMARY KEY CLUSTERED ([Code_HB] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_HBank]  WITH CHECK ADD  CONSTRAINT [FK_K_HBank_K_Bank] FOREIGN KEY([Code_K_Bank]) REFERENCES [dbo].[K_Bank] ([Code_K_Bank]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[K_Sandogh]([Code_HS] [int] NOT NULL,[Onvan_HS] [varchar](50) NOT NULL,[Name_HS] [varchar](50) NOT NULL,[Min_Price] [int] NULL,[Max_Price] [int] NULL,
 [Code_H_SMJ] [varchar](25) NOT NULL,[Code_SF_SMJ] [int] NOT NULL,[Code_H_SAD] [varchar](25) NULL,[Code_SF_SAD] [int] NOT NULL,[Code_H_SEN] [varchar](25) NULL,[Code_SF_SEN] [int] NOT NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_K_Sandogh] PRIMARY KEY CLUSTERED ([Code_HS] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
-- Inserted by position: code, bank account, first and last cheque number, BGN, BGM (Frm_K_Daste).
CREATE TABLE [dbo].[K_Daste]([Code_KD] [int] NOT NULL,[Code_HB] [int] NOT NULL,[Min_Code] [bigint] NOT NULL,[Max_Code] [bigint] NOT NULL,[BGN] [tinyint] NOT NULL,[BGM] [tinyint] NOT NULL,
 CONSTRAINT [PK_K_Daste] PRIMARY KEY CLUSTERED ([Code_KD] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_Daste]  WITH CHECK ADD  CONSTRAINT [FK_K_Daste_K_HBank] FOREIGN KEY([Code_HB]) REFERENCES [dbo].[K_HBank] ([Code_HB]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[K_Check_S]([Code_Check] [int] NOT NULL,[Code_KD] [int] NOT NULL,[Code_K_Noe] [tinyint] NOT NULL,[Price] [bigint] NOT NULL,[Babat] [varchar](200) NULL,[Date_S] [varchar](10) NULL,[Date_V] [varchar](10) NULL,
 [Modat] [tinyint] NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,[Code_KS] [int] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_K_Check_S] PRIMARY KEY CLUSTERED ([Code_Check] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_Check_S]  WITH CHECK ADD  CONSTRAINT [FK_K_Check_S_K_Check_S] FOREIGN KEY([Code_KD]) REFERENCES [dbo].[K_Daste] ([Code_KD])
GO
CREATE TABLE [dbo].[K_Sanad]([Code_KS] [int] NOT NULL,[Date_KS] [varchar](10) NOT NULL,[Date_KV] [varchar](10) NOT NULL,[Sharh_KS] [varchar](250) NOT NULL,[Code_User] [int] NOT NULL,[BGN] [tinyint] NOT NULL,
 [Code_K_Noe] [tinyint] NOT NULL,[ID_SYS] [smallint] NOT NULL,[Code_GKS] [int] NULL,[Code_Check] [int] NULL,[Code_KN] [int] NULL,[Code_VR] [int] NULL,[Code_VC] [int] NULL,[Code_HB] [int] NULL,
 CONSTRAINT [PK_K_Sanad] PRIMARY KEY CLUSTERED ([Code_KS] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_Sanad]  WITH CHECK ADD  CONSTRAINT [FK_K_Sanad_K_Noe] FOREIGN KEY([Code_K_Noe]) REFERENCES [dbo].[K_Noe] ([Code_K_Noe])
GO
ALTER TABLE [dbo].[K_Sanad]  WITH CHECK ADD  CONSTRAINT [FK_K_Sanad_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[K_SSanad]([ID_KSS] [int] IDENTITY(1,1) NOT NULL,[Code_KS] [int] NOT NULL,[Code_H] [varchar](25) NOT NULL,[Code_SF] [int] NULL,[Sharh] [varchar](250) NOT NULL,[Bed] [bigint] NOT NULL,[Bes] [bigint] NOT NULL,
 [Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,[BGN] [tinyint] NOT NULL,[Is_Master] [tinyint] NOT NULL,
 CONSTRAINT [PK_K_SSanad] PRIMARY KEY CLUSTERED ([ID_KSS] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_SSanad] ADD  CONSTRAINT [DF_K_SSanad_Is_Master]  DEFAULT ((0)) FOR [Is_Master]
GO
ALTER TABLE [dbo].[K_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_K_SSanad_K_Sanad] FOREIGN KEY([Code_KS]) REFERENCES [dbo].[K_Sanad] ([Code_KS]) ON UPDATE CASCADE ON DELETE CASCADE
GO
CREATE TABLE [dbo].[K_Naghd]([Code_KN] [int] NOT NULL,[Date_KN] [varchar](10) NOT NULL,[Price] [bigint] NOT NULL,[Code_HS] [int] NOT NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,
 [Babat] [varchar](100) NOT NULL,[BGN] [tinyint] NOT NULL,[Code_K_Noe] [tinyint] NOT NULL,[Code_KS] [int] NOT NULL,
 CONSTRAINT [PK_K_Naghd] PRIMARY KEY CLUSTERED ([Code_KN] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_Naghd]  WITH CHECK ADD  CONSTRAINT [FK_K_Naghd_K_Sandogh] FOREIGN KEY([Code_HS]) REFERENCES [dbo].[K_Sandogh] ([Code_HS]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[K_Variz]([Code_VR] [int] NOT NULL,[Date_VR] [varchar](10) NOT NULL,[Price] [bigint] NOT NULL,[Code_HB] [int] NOT NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,
 [Babat] [varchar](100) NOT NULL,[BGN] [tinyint] NOT NULL,[Code_KS] [int] NOT NULL,
 CONSTRAINT [PK_K_Variz] PRIMARY KEY CLUSTERED ([Code_VR] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_Variz]  WITH CHECK ADD  CONSTRAINT [FK_K_Variz_K_HBank] FOREIGN KEY([Code_HB]) REFERENCES [dbo].[K_HBank] ([Code_HB]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[K_V_Check]([Code_VC] [int] NOT NULL,[Code_HBV] [varchar](50) NOT NULL,[Code_K_Bank] [int] NOT NULL,[Shobe] [varchar](50) NOT NULL,[Modat] [tinyint] NOT NULL,[Date_V] [varchar](10) NOT NULL,
 [Price] [bigint] NOT NULL,[Babat] [varchar](100) NOT NULL,[Code_HS] [varchar](25) NULL,[Date_S] [varchar](10) NOT NULL,[Atf] [int] NULL,[Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,
 [BGN] [tinyint] NOT NULL,[Code_KS] [int] NOT NULL,[Code_FKS] [int] NULL,[Code_K_Noe] [tinyint] NOT NULL,[Code_HB] [int] NULL,
 CONSTRAINT [PK_K_V_Check] PRIMARY KEY CLUSTERED ([Code_VC] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[K_V_Check]  WITH CHECK ADD  CONSTRAINT [FK_K_V_Check_K_Bank] FOREIGN KEY([Code_K_Bank]) REFERENCES [dbo].[K_Bank] ([Code_K_Bank]) ON UPDATE CASCADE
GO
CREATE TABLE [dbo].[HS_SSanad]([ID_SS] [int] IDENTITY(1,1) NOT NULL,[Code_S] [int] NOT NULL,[Code_H] [varchar](25) NOT NULL,[Code_SF] [int] NULL,[Sharh] [varchar](200) NULL,[Bed] [bigint] NOT NULL,[Bes] [bigint] NOT NULL,
 [Code_Pr] [smallint] NULL,[Code_Hz] [smallint] NULL,[Source] [tinyint] NULL,[ID_SH] [int] NULL,[Code_FA] [int] NULL,[Code_KS] [int] NULL,[ID_Mach] [int] NULL,[BGN] [tinyint] NOT NULL,
 CONSTRAINT [PK_HS_SSanad] PRIMARY KEY CLUSTERED ([ID_SS] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_HS_Sanad] FOREIGN KEY([Code_S]) REFERENCES [dbo].[HS_Sanad] ([Code_S]) ON UPDATE CASCADE ON DELETE CASCADE
GO
ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_H_Hesab] FOREIGN KEY([Code_H]) REFERENCES [dbo].[H_Hesab] ([Code_H]) ON UPDATE CASCADE
GO
ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_A_Faktor] FOREIGN KEY([Code_FA]) REFERENCES [dbo].[A_Faktor] ([Code_F])
GO
ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_HS_Mach] FOREIGN KEY([ID_Mach]) REFERENCES [dbo].[HS_Mach] ([ID_Mach])
GO
-- The stock movements that A_Mojody and the stock reports read: invoice lines (Kind F) and the
-- consumed (TD) and produced (TM) goods of production.
CREATE VIEW [dbo].[A_Mojody_List] AS
SELECT b.ID_FF, a.Date_F, a.Code_AN, a.Code_F, b.Code_K, b.Num_F * b.Zarib AS Num_F, b.Noe_FF, a.Noe_F, 'F' AS Kind, a.Noe_F AS Noe, a.Sharh_F,
 CASE WHEN b.Noe_FF > 0 THEN b.Num_F * b.Zarib ELSE 0 END AS Num_V, CASE WHEN b.Noe_FF < 0 THEN b.Num_F * b.Zarib ELSE 0 END AS Num_S, b.ID_FF AS Code_FF, a.BGN AS XBGN,
 CASE WHEN b.Noe_FF > 0 THEN b.Price ELSE 0 END AS Price_V, CASE WHEN b.Noe_FF < 0 THEN b.Price ELSE 0 END AS Price_S, a.BGM,
 CASE WHEN b.Noe_FF > 0 THEN CONVERT(bigint, b.Price_M) ELSE 0 END AS Price_VR, CASE WHEN b.Noe_FF < 0 THEN CONVERT(bigint, b.Price_M) ELSE 0 END AS Price_SR
 FROM A_Faktor a INNER JOIN A_Faktor_DTL b ON a.Code_F = b.Code_F
UNION ALL
SELECT b.ID_FT, a.Date_T, b.Code_AN, a.Code_T, b.Code_K, b.Num_F, -1, a.Noe_F, 'TD', a.Noe_F, a.Sharh_T, 0, b.Num_F, b.ID_FT, a.BGN, 0, 0, a.BGM, 0, 0
 FROM A_Tolid a INNER JOIN A_Tolid_DTL b ON a.Code_T = b.Code_T
UNION ALL
SELECT a.Code_T, a.Date_T, a.Code_AN, a.Code_T, a.Code_K, a.Num_K, 1, a.Noe_F, 'TM', a.Noe_F, a.Sharh_T, a.Num_K, 0, a.Code_T, a.BGN, 0, 0, a.BGM, 0, 0
 FROM A_Tolid a
GO
-- Drops the named table, view, procedure or function, if there is one.
CREATE PROCEDURE [dbo].[Del_Filde] (@Name_Filde varchar(100)) AS
BEGIN
 declare @xtype varchar(2)
 select @xtype = xtype from dbo.sysobjects where id = object_id(@Name_Filde)
 if @xtype = 'U' exec ('DROP TABLE ' + @Name_Filde)
 if @xtype = 'V' exec ('DROP VIEW ' + @Name_Filde)
 if @xtype = 'P' exec ('DROP PROCEDURE ' + @Name_Filde)
 if @xtype in ('FN','IF','TF') exec ('DROP FUNCTION ' + @Name_Filde)
END
GO
CREATE Procedure [dbo].[Delete_All_Data] As
BEGIN
 Update HS_SSanad Set Code_FA = null,Code_KS = null ,ID_SH = null ,ID_Mach = null
 Update K_Sanad Set Code_Check = null,Code_KN = null,Code_VR  = null,Code_VC = Null ,Code_HB =NULL
 Delete From HS_Mach
 Delete From HS_Sanad
 Delete From K_Check_S
 Delete From K_Naghd
 Delete From K_V_Check
 Delete From K_Variz
 Delete From K_Sanad
 Delete From A_Vizit
 Delete From A_Tolid_DTL
 Delete From A_Tolid
 Delete From A_Hazine
 Delete From A_Faktor_DTL
 Delete From A_Faktor
END
GO
CREATE FUNCTION [dbo].[A_Mojody](@Code_K Int,@Code_AN Int,@Code_F int,@Date_F varchar(10)) RETURNS real AS
BEGIN
 declare @MJ Real
 if @Code_F = 0 AND @Code_AN = 0 begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K End
 if @Code_F = 0 AND @Code_AN > 0 begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K AND Code_AN = @Code_AN End
 if @Code_F <> 0 begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K AND Code_F <> @Code_F AND Code_AN = @Code_AN End
 Set @MJ = isnull(@MJ,0)
 Return @MJ
END
GO
CREATE FUNCTION [dbo].[Bed_Bes](@bs tinyint,@Jame bigint) RETURNS bigint AS
BEGIN
 declare @Bed bigint set @Bed = 0
 if @bs = 1 And @Jame > 0 begin set @Bed = @Jame end
 if @bs = 2 And @Jame < 0 begin set @Bed = abs(@Jame) end
 return @Bed
END
GO
-- The debit (or credit) left of two sums: @Bed - @Bes when it is positive, else 0.
CREATE FUNCTION [dbo].[UDF_M_Bed](@Bed bigint,@Bes bigint) RETURNS bigint AS
BEGIN
 declare @M bigint set @M = 0
 if @Bed > @Bes begin set @M = @Bed - @Bes end
 return @M
END
GO
CREATE FUNCTION [dbo].[H_Name_Sarfasl](@Code_SF Int) RETURNS varchar(150) AS
BEGIN
 declare @NS varchar(150)
 select @NS = Name_Sf From H_sarfasl Where Code_SF = @Code_Sf
 return @NS
END
GO
-- The names of the account and of every account above it (whose code begins its code), top
-- first, joined by @Sp.
CREATE FUNCTION [dbo].[H_Name_Hesab](@Code_H varchar(25),@Sp varchar(10)) RETURNS varchar(500) AS
BEGIN
 declare @NS varchar(500) set @NS = ''
 declare @i int set @i = 1
 declare @N varchar(100)
 while @i <= LEN(@Code_H)
 begin
  set @N = NULL
  select @N = Name_H From H_Hesab Where Code_H = LEFT(@Code_H, @i)
  if @N is not null begin if @NS = '' set @NS = @N else set @NS = @NS + @Sp + @N end
  set @i = @i + 1
 end
 return @NS
END
GO
-- The account's names and, when a heading is given, the heading's name after @Sp_SF.
CREATE FUNCTION [dbo].[H_Name_SFH](@Code_H varchar(25),@Code_SF int,@Sp varchar(10),@Sp_SF varchar(10)) RETURNS varchar(700) AS
BEGIN
 declare @NS varchar(700)
 set @NS = dbo.H_Name_Hesab(@Code_H,@Sp)
 if isnull(@Code_SF,0) > 0 begin set @NS = @NS + @Sp_SF + isnull(dbo.H_Name_Sarfasl(@Code_SF),'') end
 return @NS
END
GO
CREATE FUNCTION [dbo].[HS_Noe_Sanad](@BGM tinyint) RETURNS varchar(20) AS
BEGIN
 declare @Ret varchar(20) set @Ret = ''
 if @BGM = 0 begin set @Ret = 'ابطال' end
 if @BGM = 1 begin set @Ret = 'شخصی' end
 if @BGM = 2 begin set @Ret = 'موقت' end
 if @BGM = 10 begin set @Ret = 'قطعی' end
 if @BGM = 20 begin set @Ret = 'دائم' end
 return @Ret
END
GO
CREATE FUNCTION [dbo].[HS_Noe_Send](@Source tinyint) RETURNS varchar(20) AS
BEGIN
 declare @Ret varchar(20) set @Ret = ''
 if @Source = 10 begin set @Ret = 'خزانه داری' end
 if @Source = 30 begin set @Ret = 'انبار' end
 if @Source = 31 begin set @Ret = 'ریالی انبار' end
 if @Source = 40 begin set @Ret = 'خدمات' end
 if @Source = 50 begin set @Ret = 'حقوق' end
 if @Source = 90 begin set @Ret = 'مالی' end
 return @Ret
END
GO
CREATE FUNCTION [dbo].[HS_Noe_Level](@Level_U tinyint) RETURNS varchar(20) AS
BEGIN
 return 'سطح ' + ltrim(@Level_U)
END
GO
CREATE FUNCTION [dbo].[HS_Name_Mah](@Mah varchar(2)) RETURNS varchar(20) AS
BEGIN
 declare @Ret varchar(20) set @Ret = ''
 if @Mah = '01' set @Ret = 'فروردين'
 if @Mah = '02' set @Ret = 'ارديبهشت'
 if @Mah = '03' set @Ret = 'خرداد'
 if @Mah = '04' set @Ret = 'تير'
 if @Mah = '05' set @Ret = 'مرداد'
 if @Mah = '06' set @Ret = 'شهريور'
 if @Mah = '07' set @Ret = 'مهر'
 if @Mah = '08' set @Ret = 'آبان'
 if @Mah = '09' set @Ret = 'آذر'
 if @Mah = '10' set @Ret = 'دي'
 if @Mah = '11' set @Ret = 'بهمن'
 if @Mah = '12' set @Ret = 'اسفند'
 return @Ret
END
GO
-- The bank and account number of the cheque book that holds the cheque.
CREATE FUNCTION [dbo].[K_Name_B](@Code_Check int) RETURNS varchar(150) AS
BEGIN
 declare @NS varchar(150)
 select @NS = K_Bank.Name_K_Bank + ' ' + K_HBank.Num_HB From K_Check_S Inner Join K_Daste On K_Check_S.Code_KD = K_Daste.Code_KD
  Inner Join K_HBank On K_Daste.Code_HB = K_HBank.Code_HB Inner Join K_Bank On K_HBank.Code_K_Bank = K_Bank.Code_K_Bank Where K_Check_S.Code_Check = @Code_Check
 return isnull(@NS,'')
END
GO
CREATE Function [dbo].[FindSmsNumber](@Code int,@Mb Varchar(50)) Returns @W Table (CodeSms int,NameSms varchar(50),Mb varchar(50)) As
Begin
 if Isnull(@Code,0) <> 0
  insert into @w (CodeSms,NameSms,Mb) Select Code_SF,LName_SF + ' ' + Fame_SF,Mobile_Sf From H_Sarfasl Where Code_SF = @Code
 else if Isnull(@Mb,'') <> ''
  insert into @w (CodeSms,NameSms,Mb) Select Code_SF,LName_SF + ' ' + Fame_SF,Mobile_Sf From H_Sarfasl Where Mobile_SF = @Mb
 Return
End
GO
-- Seeds: the administrator (user 1, password 123, level 1, every job of the user form) and the
-- fixed treasury document kinds and texts the treasury forms read.
Insert into User_Setting (Code_User,Name_User,Pass,ID_S,EN_H,EN_A,EN_K,PLW,LVU,Pic_User,EN_M) values (1,'مدير سيستم','','6CRHzBl506yHM6/TJx5DSg==',
 'RUMXd0AaXFhCSJkBCdyLRq35awTYstW8O/tb4137GBoKH9XFxOOuNs9SkzKV6es95azpR4lR0lkkejfaoi/KqYCYo5XDBv0NLpS9rqEYO3mMMi8SqV+vhaT8OMVqVK46',
 'AWRKpIhGt7UeH7oLpQqHugAyi4UBmJD+iOIWhBT/2HubD+mTjXkWw5CbkCtp67zOtsDdAa0bvfkjB1/2okQJhM2PBv6hOiY7PBDYRg1iztkYGRUiB6yxtnc/wcuSDLwjY0LcQ8jeKWsztIwRhb+5wA==',
 'II2YckRaRf8P0uXrIhDIbr6dEEapfUL7xWWOnTGYPhU/ngePungbh0JzylNNudvSGYGw0l8oIIUManIdvWxT/cyqyH6EpAzhE8qm9hX1MX0=',
 'YADZUu+DtMsFr3w+eFPafO+BNMRUouPRuPgUpVc51eaq7qk4ADf0pj9OCvkhnIpaNncuODBZqct3Z8Nbet5zYCDS87H2VOrd/rKu2wyoCAg=',
 'O08zDrFxOEBP11ADRAkJDg==',Null,
 'ejXTYeHzWhTgdQ5sCKXjwc+SOyIbRR5nthkGQyLyx2VKF91SmETUxmKrbhVIDN0VMqSHDnwiLi3ZN8Qe8HE+27J8aCw/vMXGY2r4gBQqGao08Utgz/DkLUw0pqQMBsj+NWbgEkOEuQCMofCS6OSVIw==')
GO
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (1,'چک خام')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (3,'چک صادره انتظامي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (5,'چک صادره مدت دار')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (10,'چک صادره نقد')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (11,'چک پاس شده')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (13,'چک صادره مفقودي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (14,'چک صادره برگشتي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (30,'پرداخت نقد')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (31,'دريافت نقد')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (32,'واريز به بانك')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (103,'دريافتي انتظامي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (105,'دريافتي مدت دار')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (110,'دريافتي نقد')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (111,'وصولي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (113,'مفقودي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (114,'برگشتي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (120,'انتقالي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (123,'انتقالي مفقودي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (124,'انتقالي برگشتي')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (130,'نزد بانك')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (131,'وصولي نزد بانك')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (133,'مفقودي نزد بانك')
Insert into K_Noe (Code_K_Noe,Name_K_Noe) values (134,'برگشتي نزد بانك')
GO
Insert into K_Setting (Sharh_C_Sodor,Sharh_C_Pass,Sharh_C_Mafghod,Sharh_C_Barghasht,Sharh_V_Daryaft,Sharh_V_Vosol,Sharh_V_Mafghod,Sharh_V_Barghasht,Sharh_V_Kharj,Sharh_V_Hesab,Sharh_D_Naghd,Sharh_P_Naghd,Sharh_VR_Fish)
 values ('صدور چك شماره @CODE@','پاس چك شماره @CODE@','مفقودي چك شماره @CODE@','برگشت چك شماره @CODE@','دريافت چك شماره @CODE@','وصول چك شماره @CODE@','مفقودي چك دريافتي شماره @CODE@','برگشت چك دريافتي شماره @CODE@','انتقال چك دريافتي شماره @CODE@','واگذاري چك شماره @CODE@ به بانك','دريافت نقد شماره @CODE@','پرداخت نقد شماره @CODE@','واريز فيش شماره @CODE@')
GO
