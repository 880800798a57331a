-- The master database EHS_Setting: companies and their financial periods, before the program's
-- own updates (Mdl_Setting_Update_Master adds the Setting table and the later columns).
CREATE TABLE [dbo].[E_Company]([Code_Comp] [int] NOT NULL,[Name_Comp] [varchar](100) NOT NULL,[Sub_Comp] [varchar](200) NULL,[Pic_Comp] [image] NULL,
 CONSTRAINT [PK_E_Company] PRIMARY KEY CLUSTERED ([Code_Comp] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
CREATE TABLE [dbo].[E_Dore]([Code_Dore] [int] NOT NULL,[Name_Dore] [varchar](50) NOT NULL,[Code_Comp] [int] NOT NULL,[Date_S] [varchar](10) NOT NULL,[Date_E] [varchar](10) NOT NULL,
 CONSTRAINT [PK_E_Dore] PRIMARY KEY CLUSTERED ([Code_Dore] ASC) ON [PRIMARY]) ON [PRIMARY]
GO
ALTER TABLE [dbo].[E_Dore]  WITH CHECK ADD  CONSTRAINT [FK_E_Dore_E_Company] FOREIGN KEY([Code_Comp]) REFERENCES [dbo].[E_Company] ([Code_Comp]) ON UPDATE CASCADE
GO
-- Frm_ST_Dore calls it with company, database name, code, folder, name, start and end. The
-- period's database itself is made from the EHS_Maly template when the period is first opened.
CREATE PROCEDURE [dbo].[New_Doreh] (@Code_Comp int,@Db_Name varchar(50),@Code_Dore int,@Patch varchar(250),@Name_Dore varchar(50),@Date_S varchar(10),@Date_E varchar(10)) AS
BEGIN
 Insert into E_Dore (Code_Dore,Name_Dore,Code_Comp,Date_S,Date_E) values (@Code_Dore,@Name_Dore,@Code_Comp,@Date_S,@Date_E)
END
GO
Insert into E_Company (Code_Comp,Name_Comp,Sub_Comp,Pic_Comp) values (1,'شرکت نمونه','',Null)
GO
Insert into E_Dore (Code_Dore,Name_Dore,Code_Comp,Date_S,Date_E) values (1,'دوره مالی 1405',1,'1405/01/01','1405/12/29')
GO
