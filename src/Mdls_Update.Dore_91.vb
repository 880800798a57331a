' Brings an older database schema up to the level stamped "1391/12/13" by running dated blocks of
' SQL in order. The single function compares the caller's stamp with each block's date and runs
' every block dated later, sending each statement through E_Data.Sql_Command with Frm_ST_Load; a
' few blocks read their SQL from text controls on that form instead of literals. Blocks run top to
' bottom, and later blocks depend on earlier ones: tables and columns exist before the
' constraints, views and functions that use them, and procedures such as Delete_All_Data and
' Delete_All_Hesab are rewritten as tables are added. The function returns the stamp of its last
' block.
Partial Module Mdls_Update
    ''' <summary>
    ''' Update_Date is the stamp the database has already reached. The blocks are separate If
    ''' statements, not ElseIf, so one call replays every pending step from the oldest missing one
    ''' onward. For "1390/04/04" the blocks from "1390/04/05" through "1391/12/13" run, and all
    ''' earlier ones, including "1390/04/04" itself, are skipped.
    ''' </summary>
    Public Function Mdl_Setting_Update_Dore_91(ByVal Update_Date As String, ByVal cCode_Dore As String) As String
        ' The test is a string comparison, which matches date order only because every stamp is
        ' zero-padded year/month/day: "1389/07/01" sorts before "1389/10/07" because the sixth
        ' character '0' is less than '1'. A stamp written without padding, such as "1389/7/1",
        ' would sort after October and skip the wrong blocks.
        If Update_Date < "1389/07/01" Then
            ' Four Code_SF_* columns of K_HBank become nullable ints in one semicolon-separated
            ' batch; relaxing a column to NULL needs no change to existing values.
            E_Data.Sql_Command(Frm_ST_Load, "alter table K_HBank Alter Column  Code_SF_MJ int null ; alter table K_HBank Alter Column  Code_SF_AP int null ; alter table K_HBank Alter Column  Code_SF_AD int null ; alter table K_HBank Alter Column  Code_SF_EN int null ", True)
        End If

        If Update_Date < "1389/10/07" Then
            ' The two new columns are added before the updates that fill them, since an UPDATE
            ' naming a column that does not exist yet is rejected; Pic_User is left NULL on every
            ' row.
            E_Data.Sql_Command(Frm_ST_Load, "alter table User_Setting Add LVU Varchar(50) null,EN_M Varchar(250) null,Pic_User Image Null", True)
            ' LVU receives RALVELIN_Public.Mdl_EncryptStr of the plain text "1" at level
            ' Encript_Level, and the UPDATE has no Where clause, so every existing user gets that
            ' same stored value. The result is placed between single quotes in the SQL text, so it
            ' must not itself contain a single quote.
            E_Data.Sql_Command(Frm_ST_Load, "Update User_Setting Set LVU ='" & RALVELIN_Public.Mdl_EncryptStr("1", Encript_Level) & "'", True)
            ' Same pattern for EN_M with the plain text "102 103 104"; the 1390/08/12 block later
            ' overwrites this column again for every user with one fixed stored value.
            E_Data.Sql_Command(Frm_ST_Load, "Update User_Setting Set EN_M ='" & RALVELIN_Public.Mdl_EncryptStr("102 103 104", Encript_Level) & "'", True)
            ' Widens six User_Setting columns, EN_M included, to varchar(250) in one
            ' semicolon-separated batch, giving the encrypted values written above and later ones
            ' room.
            E_Data.Sql_Command(Frm_ST_Load, "alter table User_Setting Alter Column ID_S Varchar(250);alter table User_Setting Alter Column PLW Varchar(250);alter table User_Setting Alter Column EN_A Varchar(250);alter table User_Setting Alter Column EN_H Varchar(250);alter table User_Setting Alter Column EN_K Varchar(250);alter table User_Setting Alter Column EN_M Varchar(250)", True)

            ' Making Sharh NOT NULL requires that no existing HS_SSanad row holds NULL there; the
            ' same statement sets its length to 200.
            E_Data.Sql_Command(Frm_ST_Load, "alter table HS_SSanad Alter Column Sharh Varchar(200) Not Null", True)

        End If

        If Update_Date < "1389/10/20" Then
            ' Color_K_Noe is added as nullable so it can join a table that already has rows; the
            ' next step then gives every row a value.
            E_Data.Sql_Command(Frm_ST_Load, "alter table K_Noe Add Color_K_Noe int Null", True)
            ' ColorTranslator.ToWin32 packs a colour as R + G*256 + B*65536; BlanchedAlmond is R
            ' 255, G 235, B 205, so 255 + 60160 + 13434880 = 13495295. CStr turns that into text
            ' for the SQL, and with no Where clause every K_Noe row gets it.
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Noe Set Color_K_Noe =" & CStr(System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.BlanchedAlmond)), True)
        End If

        If Update_Date < "1389/10/22" Then
            ' Calls the database procedure Del_Filde with HS_Setting as its argument, ahead of the
            ' CREATE TABLE HS_Setting that follows.
            E_Data.Sql_Command(Frm_ST_Load, "dbo.Del_Filde HS_Setting ", True)
            ' HS_Setting holds a single row of fourteen NOT NULL int columns; the insert that
            ' follows supplies them by position, so adding or reordering a column here means
            ' changing that VALUES list to match.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE HS_Setting (zn_Hs_Shakhsi int Not Null ,zn_Hs_Movaghat int Not Null ,zn_Hs_Ghatie int Not Null ,zn_Hs_Daem  int Not Null ,zMaly  int Not Null ,zKhazaneh int Not Null ,zAnbar int Not Null ,zKhadamat int Not Null ,zHoghogh int Not Null ,zUser_Admin int Not Null ,zUser_ModirMaly int Not Null,zUser_Hesabdar int Not Null ,zUser_Karbar int Not Null ,NotTaraz int Not Null )", True)
            ' Exactly fourteen values, one per column in declared order from zn_Hs_Shakhsi to
            ' NotTaraz; an INSERT without a column list is rejected when the counts differ.
            E_Data.Sql_Command(Frm_ST_Load, "insert into HS_Setting values (16250871,16250871,16250871,16250871,16250871,16250871,16250871,16250871,116250871,16250871,116250871,16250871,16250871,255)", True)

            ' Removes the link from HS_SSanad to HS_Mach; no later block in this function adds it
            ' back.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad] DROP CONSTRAINT [FK_HS_SSanad_HS_Mach]", True)

            ' H_Noe_Groh finds the group kind of an account through its top-level ancestor: H2 is
            ' the account @Code_H, and H1 is any account whose code is a prefix of it and whose
            ' Code_GH equals its own Code_H. For @Code_H '110203', an H1 row with Code_H '11'
            ' matches because LEFT('110203', 2) is '11'. With no match the function returns ''
            ' rather than NULL; if several rows match, the variable ends with one of them, in no
            ' stated order.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[H_Noe_Groh](@Code_H varchar(25)) " & _
             "RETURNS varchar(50) AS " & _
             "BEGIN declare @NS varchar(50) Select @NS = Noe_Groh " & _
             " From H_Hesab H1 " & _
             "inner Join dbo.H_Hesab AS H2 ON H1.Code_H = LEFT(H2.Code_H, LEN(H1.Code_H)) " & _
             "inner Join H_Groh On H1.Code_Groh = H_Groh.Code_Groh " & _
             "Where H1.Code_GH = H1.Code_H And H2.Code_H = @Code_H return isnull(@NS,'') END", True)
            ' Adds two Code_H/Code_SF pairs, suffixed KT and FT, to A_Setting as nullable columns,
            ' so existing settings rows stay valid without values.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Code_H_KT varchar(25) Null, Code_SF_KT int  Null,Code_H_FT varchar(25) Null, Code_SF_FT Int Null", True)

        End If

        If Update_Date < "1389/11/09" Then
            ' Both columns start as tinyint; the 1391/05/01 block later converts SF_SMS_Name to
            ' varchar(50) and replaces the numbers 0, 1 and 2 with text.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Table H_Sarfasl Add SF_SMS_Name tinyint Null, SF_SMS_Noe tinyint Null", True)
        End If

        If Update_Date < "1389/11/10" Then
            ' No default is given for chap, so this block does not fill it on existing A_Vizit
            ' rows.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Vizit Add chap bit", True)
            ' Another nullable Code_H/Code_SF pair on A_Setting, suffixed VZ, in the same shape as
            ' the KT and FT pairs.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Code_H_VZ varchar(25) Null, Code_SF_VZ int  Null", True)
            ' Tolerans becomes smallint; any stored value outside -32768 to 32767 would make the
            ' ALTER fail.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Vahed_K Alter Column Tolerans smallint", True)
        End If

        If Update_Date < "1389/11/11" Then
            ' Min_Price and Max_Price move to bigint NOT NULL one at a time; each ALTER needs
            ' every K_Sandogh row to hold a value in that column, and widening to bigint keeps
            ' every existing int value.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Alter Column Min_Price bigint Not Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Alter Column Max_Price bigint Not Null", True)
        End If

        If Update_Date < "1389/12/11" Then
            ' Delete_All_Hesab empties a fixed list of tables in one procedure; its statements are
            ' separated only by tabs, which T-SQL accepts as whitespace between statements. Where
            ' the constraints in this function apply, referencing rows go first: A_Vahed_K before
            ' A_T_Kala, H_Sarfasl_H before H_Sarfasl, A_Setting before H_Hesab, and H_Hesab last.
            ' Later blocks rewrite this procedure as tables are added.
            E_Data.Sql_Command(Frm_ST_Load, " Create Procedure [dbo].[Delete_All_Hesab]  As " & _
                               vbTab & "Delete From H_Sarfasl_H " & _
                               vbTab & "Delete From K_Sandogh" & vbTab & "Delete From K_Daste" & vbTab & "Delete From K_HBank" & vbTab & "Delete From A_T_Vizitor" & vbTab & "Delete From H_Sarfasl" & vbTab & "Delete From H_Project " & vbTab & "Delete From H_Hazineh" & _
                               vbTab & "Delete From A_Setting" & vbTab & "Delete From A_T_Hazine" & vbTab & "Delete From A_Vahed_K " & vbTab & "Delete From A_T_Kala" & vbTab & "Delete From A_T_Hesab" & vbTab & "Delete From H_Hesab ", True)

            ' User_Opr gets an identity key, a foreign key to User_Setting.Code_User and a
            ' getdate() default for Time_SU, all in one batch whose statements are separated by
            ' spaces. Because of the foreign key, each row must name an existing user, and a user
            ' with rows here cannot be deleted while those rows remain.
            E_Data.Sql_Command(Frm_ST_Load, " CREATE TABLE [dbo].[User_Opr]([ID_SU] [int] NOT NULL identity(1,1) ,[Code_User] [int] NOT NULL,[DTF] [varchar](10) NOT NULL,[Name_Com] [varchar](50) NOT NULL,[Noe_SU] [tinyint] NOT NULL,[Time_SU] [smalldatetime] NOT NULL,[Code_SU]  [varchar](25)Not NULL,[Matn_SU] [varchar](150)Not NULL, CONSTRAINT [PK_User_Opr] PRIMARY KEY CLUSTERED ([ID_SU] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]" & _
              " ALTER TABLE [dbo].[User_Opr]  WITH CHECK ADD  CONSTRAINT [FK_User_Opr_User_Setting] FOREIGN KEY([Code_User])REFERENCES [dbo].[User_Setting] ([Code_User])" & _
              " ALTER TABLE [dbo].[User_Opr] CHECK CONSTRAINT [FK_User_Opr_User_Setting]" & _
              " ALTER TABLE [dbo].[User_Opr] ADD  CONSTRAINT [DF_User_Opr_Time_SU]  DEFAULT (getdate()) FOR [Time_SU]", True)
        End If

        If Update_Date < "1389/12/20" Then
            ' This block's SQL is read from four text boxes on Frm_ST_Load and run in order
            ' TextBox1 to TextBox4, so the form's controls must hold their scripts when this runs,
            ' and editing them changes what this step does.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TextBox1.Text, True)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TextBox2.Text, True)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TextBox3.Text, True)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TextBox4.Text, True)
        End If

        If Update_Date < "1390/01/10" Then
            ' Adds three nullable columns to K_Variz; the update a few steps below sets Noe_V to 0
            ' on every existing row, while Peyghiry and Erja stay NULL.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Variz Add Noe_V tinyint Null,Peyghiry int Null,Erja Int Null", True)
            ' Sharh_P_Posht is filled later in this block with one fixed Persian text for every
            ' K_Setting row.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Setting Add Sharh_P_Posht varchar(60) Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Variz  Set Noe_V = 0", True)
            ' Code_PS is added to K_Sanad before K_Poshtiban exists and only gets its foreign key
            ' once that table is created; the two tables then point at each other.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sanad Add Code_PS Int Null", True)
            ' K_Poshtiban has an int key Code_PS with no identity, so inserts must supply it; each
            ' row names two K_HBank rows (Code_HB and Code_HB2) and one K_Sanad row.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[K_Poshtiban](" & _
    "[Code_PS] [int] NOT NULL," & _
    "[Date_PS] [varchar](10) NOT NULL," & _
    vbTab & "[Price] [bigint] NOT NULL," & _
    "[Code_HB] [int] NOT NULL," & _
    "[Code_HB2] [int] NOT NULL," & _
    "[Babat] [varchar](100) NOT NULL," & _
    "[BGN] [tinyint] NOT NULL," & _
    "[Code_KS] [int] NOT NULL," & _
    " CONSTRAINT [PK_K_Poshtiban] PRIMARY KEY CLUSTERED ([Code_PS] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
    ") ON [PRIMARY]", True)
            ' Only this first link to K_HBank cascades key updates. SQL Server rejects a second
            ' cascading foreign key from the same table to the same parent as multiple cascade
            ' paths, so the Code_HB2 link below has no cascade.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
    "ALTER TABLE [dbo].[K_Poshtiban]  WITH CHECK ADD  CONSTRAINT [FK_K_Poshtiban_K_HBank] FOREIGN KEY([Code_HB])" & _
    "REFERENCES [dbo].[K_HBank] ([Code_HB])" & _
    "ON UPDATE CASCADE" & _
    " ALTER TABLE [dbo].[K_Poshtiban] CHECK CONSTRAINT [FK_K_Poshtiban_K_HBank]", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
    "ALTER TABLE [dbo].[K_Poshtiban]  WITH CHECK ADD  CONSTRAINT [FK_K_Poshtiban_K_HBank2] FOREIGN KEY([Code_HB2])" & _
    "REFERENCES [dbo].[K_HBank] ([Code_HB])" & _
    " ALTER TABLE [dbo].[K_Poshtiban] CHECK CONSTRAINT [FK_K_Poshtiban_K_HBank2]", True)
            ' Link from K_Poshtiban to K_Sanad; with the reverse link added next, the two tables
            ' form a cycle.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
    "ALTER TABLE [dbo].[K_Poshtiban]  WITH CHECK ADD  CONSTRAINT [FK_K_Poshtiban_K_Sanad] FOREIGN KEY([Code_KS])" & _
    " REFERENCES [dbo].[K_Sanad] ([Code_KS])" & _
    " ALTER TABLE [dbo].[K_Poshtiban] CHECK CONSTRAINT [FK_K_Poshtiban_K_Sanad]", True)
            ' This reverse link closes the cycle between K_Sanad and K_Poshtiban, so neither table
            ' can be emptied while both links hold values; Delete_All_Data, as rewritten in later
            ' blocks, sets K_Sanad.Code_PS to NULL before deleting K_Poshtiban and then K_Sanad.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
    "ALTER TABLE [dbo].[K_Sanad]  WITH CHECK ADD  CONSTRAINT [FK_K_Sanad_K_Poshtiban] FOREIGN KEY([Code_PS])" & _
    " REFERENCES [dbo].[K_Poshtiban] ([Code_PS])" & _
    " ALTER TABLE [dbo].[K_Sanad] CHECK CONSTRAINT [FK_K_Sanad_K_Poshtiban]", True)

            ' Fills the column added earlier in this block with one fixed Persian text for every
            ' K_Setting row; the text has to fit varchar(60).
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Setting  Set Sharh_P_Posht ='انتقال از حساب پشتيبان'", True)

            ' The foreign key is dropped and re-added under the same name, now with ON DELETE
            ' CASCADE, so deleting an A_T_Kala row also deletes its A_Vahed_K rows. The drop must
            ' come first because constraint names must be unique.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Vahed_K] DROP CONSTRAINT [FK_A_F_Vahed_A_T_Kala]" & _
" ALTER TABLE [dbo].[A_Vahed_K]  WITH CHECK ADD  CONSTRAINT [FK_A_F_Vahed_A_T_Kala] FOREIGN KEY([Code_K])" & _
" REFERENCES [dbo].[A_T_Kala] ([Code_K]) ON DELETE CASCADE", True)
            ' Code_SU is restated as varchar(25) NOT NULL, the type it was created with in the
            ' 1389/12/11 block.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table User_Opr aLter Column Code_SU Varchar(25) Not Null", True)
        End If

        If Update_Date < "1390/04/03" Then
            ' Darsad becomes money, which keeps four decimal places, and NOT NULL requires every
            ' A_Vizit row to already hold a value.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Vizit Alter Column Darsad Money Not Null", True)
            ' VH_Jame turns a rate into an amount by kind: @Noe 0 or 10 returns @Darsad itself, 1
            ' or 11 takes that many percent of @Price_Kol, and 2 takes it of @Price_Jame; any
            ' other kind leaves @Jame NULL. With @Noe 1, @Price_Kol 250000 and @Darsad 3, the
            ' result is 250000 / 100 * 3 = 7500. The money value is converted to the declared int
            ' return type.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[VH_Jame] " & _
        "(@Noe as tinyint,@Darsad as int,@Price_Kol money,@Price_Jame money) " & _
        " RETURNS int AS " & _
        "BEGIN  declare @Jame money" & _
        " if @Noe = 0 begin Set @Jame = @Darsad end" & _
        " if @Noe = 1 begin Set @Jame = @Price_Kol / 100 * @Darsad  end" & _
        " if @Noe = 2 begin Set @Jame = @Price_Jame / 100 * @Darsad  end" & _
        " if @Noe = 10 begin Set @Jame = @Darsad end" & _
        " if @Noe = 11 begin Set @Jame = @Price_Kol / 100 * @Darsad  end" & _
        " return @Jame " & _
        "end", True)
        End If

        If Update_Date < "1390/04/04" Then
            ' A default constraint bound to a column has to be dropped before ALTER COLUMN can
            ' change its type, which SQL Server otherwise refuses; Takhfif_F gets no new default
            ' here, so inserts must supply it.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor] DROP CONSTRAINT [DF_A_Faktor_Takhfif_F]", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Alter Column Takhfif_F Money Not Null", True)
            ' Delete_All_Data is altered, so it must already exist in the database. It first
            ' clears the HS_SSanad and K_Sanad columns that point at tables deleted afterwards, so
            ' no remaining reference blocks those deletes, then deletes documents and invoices
            ' with details before headers, such as A_Tolid_DTL before A_Tolid and A_Faktor_DTL
            ' before A_Faktor.
            E_Data.Sql_Command(Frm_ST_Load, " " & _
                                               "ALTER Procedure [dbo].[Delete_All_Data] " & _
                                               " As " & _
                                               "Update HS_SSanad Set Code_FA = null,Code_KS = null ,ID_SH = null ,ID_Mach = null " & vbTab & "Update K_Sanad Set Code_Check = null,Code_KN = null,Code_VR  = null,Code_VC = Null ,Code_PS =NULL,Code_HB =NULL" & _
                                               " Delete From HS_Mach" & vbTab & "Delete From HS_Sanad  Delete From K_Poshtiban" & vbTab & "Delete From K_Check_S" & vbTab & "Delete From K_Naghd" & vbTab & "Delete From K_V_Check" & vbTab & "Delete From K_Variz" & vbTab & "Delete From K_Sanad" & vbTab & "Delete From K_SSanad" & _
                                               vbTab & "Delete From A_Vizit" & vbTab & "Delete From A_Tolid_DTL" & vbTab & "Delete From A_Tolid" & vbTab & "Delete From A_Hazine" & vbTab & "Delete From A_Faktor_DTL" & vbTab & "Delete From A_Faktor", True)

            ' IS_Mal and Price_Mal start NULL on existing invoices; the next update sets both to 0
            ' on every A_Faktor row.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"Alter Table A_Faktor Add IS_Mal bit Null,Price_Mal Money", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"Update A_Faktor Set IS_Mal = 0,Price_Mal = 0", True)
            ' Darsad_Mal is added as a nullable real and set to 0 on every A_Setting row right
            ' after.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"Alter Table A_Setting Add Darsad_Mal Real Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"Update A_Setting Set Darsad_Mal = 0", True)
            ' The account pair for this amount is added without NOT NULL, so the foreign keys
            ' below still allow A_Setting rows that name no account.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"Alter Table A_Setting Add Code_H_MAL Varchar(25), Code_SF_MAL int ", True)
            ' Each foreign key is added WITH CHECK, which validates existing rows, and then
            ' enabled with CHECK CONSTRAINT; since WITH CHECK already leaves it enabled, the
            ' second statement changes nothing if run again.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"ALTER TABLE [dbo].[A_Setting]  WITH CHECK ADD  CONSTRAINT [FK_A_Setting_H_Hesab_MAL] FOREIGN KEY([Code_H_MAL])" & _
" REFERENCES [dbo].[H_Hesab] ([Code_H])", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"ALTER TABLE [dbo].[A_Setting] CHECK CONSTRAINT [FK_A_Setting_H_Hesab_MAL]", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
 "ALTER TABLE [dbo].[A_Setting]  WITH CHECK ADD  CONSTRAINT [FK_A_Setting_H_Sarfasl_MAL] FOREIGN KEY([Code_SF_MAL])" & _
"REFERENCES [dbo].[H_Sarfasl] ([Code_SF])", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"ALTER TABLE [dbo].[A_Setting] CHECK CONSTRAINT [FK_A_Setting_H_Sarfasl_MAL]", True)


        End If

        If Update_Date < "1390/04/05" Then
            ' Drops and re-adds FK_A_Faktor_DTL_A_Faktor without any cascade, replacing whatever
            ' actions the older constraint had; the 1390/08/15 block replaces it again with ON
            ' UPDATE CASCADE.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor_DTL] DROP CONSTRAINT [FK_A_Faktor_DTL_A_Faktor]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_DTL_A_Faktor] FOREIGN KEY([Code_F])" & _
    " REFERENCES [dbo].[A_Faktor] ([Code_F])", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor_DTL] CHECK CONSTRAINT [FK_A_Faktor_DTL_A_Faktor]", True)
            ' Same drop-and-recreate for the link from HS_SSanad.Code_FA to A_Faktor, again
            ' without cascade, so an invoice still named by an HS_SSanad row cannot be deleted;
            ' Delete_All_Data sets Code_FA to NULL first for this reason.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad] DROP CONSTRAINT [FK_HS_SSanad_A_Faktor]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad] WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_A_Faktor] FOREIGN KEY([Code_FA])" & _
   " REFERENCES [dbo].[A_Faktor] ([Code_F])", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad] CHECK CONSTRAINT [FK_HS_SSanad_A_Faktor]", True)
        End If

        If Update_Date < "1390/04/16" Then
            ' Avarez follows the same steps as the Mal setup of the 1390/04/04 block: a Darsad_
            ' value and account pair on A_Setting, an amount on A_Faktor, both zeroed, then two
            ' checked foreign keys.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Darsad_Avarez Real Null,Code_H_Avarez Varchar(25), Code_SF_Avarez int", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Add Price_Avarez Money", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting Set Darsad_Avarez = 0", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Faktor Set Price_Avarez = 0", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
  "ALTER TABLE [dbo].[A_Setting]  WITH CHECK ADD  CONSTRAINT [FK_A_Setting_H_Hesab_Avarez] FOREIGN KEY([Code_H_Avarez])" & _
  " REFERENCES [dbo].[H_Hesab] ([Code_H])", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
 "ALTER TABLE [dbo].[A_Setting] CHECK CONSTRAINT [FK_A_Setting_H_Hesab_Avarez]", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"ALTER TABLE [dbo].[A_Setting]  WITH CHECK ADD  CONSTRAINT [FK_A_Setting_H_Sarfasl_Avarez] FOREIGN KEY([Code_SF_Avarez])" & _
"REFERENCES [dbo].[H_Sarfasl] ([Code_SF])", True)
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"ALTER TABLE [dbo].[A_Setting] CHECK CONSTRAINT [FK_A_Setting_H_Sarfasl_Avarez]", True)
            ' Price becomes bigint and Num_F money; NOT NULL needs every existing A_Faktor_DTL row
            ' to hold a value in both.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Alter Column Price Bigint Not Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Alter Column Num_F Money Not Null", True)
            ' The defaults on Takhfif and Zarib are dropped before those columns change type,
            ' because ALTER COLUMN is refused while a default is bound; they are not re-created,
            ' so inserts must now supply these values.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor_DTL] DROP CONSTRAINT [DF_A_Faktor_DTL_Takhfif]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor_DTL] DROP CONSTRAINT [DF_A_Faktor_DTL_Zarib]", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Alter Column Takhfif int Not Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Alter Column Zarib Money Not Null", True)
            ' Same order for Price_Kol: the default is removed first, then the column is widened
            ' to bigint NOT NULL.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor] DROP CONSTRAINT [DF_A_Faktor_Price_Kol]", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Alter Column Price_Kol Bigint Not Null", True)
        End If

        If Update_Date < "1390/04/17" Then
            ' As for A_Vizit.Darsad in the 1390/04/03 block, A_Hazine.Darsad becomes money NOT
            ' NULL.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Hazine Alter Column Darsad Money Not Null", True)
        End If

        If Update_Date < "1390/05/25" Then
            ' A_Rialy gets an identity key and foreign keys to A_T_Anbar and User_Setting in one
            ' semicolon-separated batch. Its ID_A_Ri is what HS_SSanad.ID_A_RI points at once the
            ' 1390/12/20 block adds that link.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE A_Rialy(" & _
    "[ID_A_Ri] [int] IDENTITY(1,1) NOT NULL," & _
    "[Code_AN] [int] NOT NULL," & _
    "[Date_Ri] [varchar](10) NOT NULL," & _
    "[Code_User] [int] NOT NULL," & _
    " CONSTRAINT [PK_A_Rialy] PRIMARY KEY CLUSTERED (" & _
    "[ID_A_Ri] ASC " & _
    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
    ") ON [PRIMARY];" & _
    " ALTER TABLE [dbo].[A_Rialy]  WITH CHECK ADD  CONSTRAINT [FK_A_Rialy_A_T_Anbar] FOREIGN KEY([Code_AN])" & _
    "REFERENCES [dbo].[A_T_Anbar] ([Code_AN]);" & _
    " ALTER TABLE [dbo].[A_Rialy] CHECK CONSTRAINT [FK_A_Rialy_A_T_Anbar];" & _
    " ALTER TABLE [dbo].[A_Rialy]  WITH CHECK ADD  CONSTRAINT [FK_A_Rialy_User_Setting] FOREIGN KEY([Code_User])" & _
    " REFERENCES [dbo].[User_Setting] ([Code_User]);" & _
    " ALTER TABLE [dbo].[A_Rialy] CHECK CONSTRAINT [FK_A_Rialy_User_Setting];", True)
        End If


        If Update_Date < "1390/06/18" Then
            ' Is_Mojody is added nullable and then set to 0 on every A_Setting row; it stays
            ' nullable afterwards.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Is_Mojody tinyint Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting set Is_Mojody = 0", True)
        End If
        If Update_Date < "1390/06/31" Then
            ' A_Tabdil is a header table with an int key Code_TB that inserts must supply, and two
            ' A_T_Anbar references, Code_AN and Code_AN2, each tied by the constraints that
            ' follow.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_Tabdil](" & _
                                            "[Code_TB] [int] NOT NULL," & _
                                            vbTab & "[Date_TB] [varchar](10) NOT NULL," & _
                                            vbTab & "[SN_TB] [varchar](12) NOT NULL," & _
                                            vbTab & "[Code_AN] [int] NOT NULL," & _
                                            vbTab & "[Code_AN2] [int] NOT NULL," & _
                                            vbTab & "[Level_U] [tinyint] NOT NULL," & _
                                            vbTab & "[Sharh_TB] [varchar](100) NOT NULL," & _
                                            vbTab & "[Code_User] [int] NOT NULL," & _
                                            vbTab & "[ID_SYS] [smallint] NOT NULL," & _
                                            vbTab & "[Noe_F] [tinyint] NOT NULL," & _
                                            vbTab & "[BGN] [tinyint] NOT NULL," & _
                                            vbTab & "[BGM] [tinyint] NOT NULL," & _
                                            " CONSTRAINT [PK_A_Tabdil] PRIMARY KEY CLUSTERED (" & _
                                            "[Code_TB] ASC" & _
                                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                                            ") ON [PRIMARY]", True)
            ' Both A_T_Anbar links and the User_Setting link are added WITH CHECK and enabled in
            ' the same batch, without cascade.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tabdil]  WITH CHECK ADD  CONSTRAINT [FK_A_Tabdil_A_T_Anbar] FOREIGN KEY([Code_AN])" & _
" REFERENCES [dbo].[A_T_Anbar] ([Code_AN]) ;ALTER TABLE [dbo].[A_Tabdil] CHECK CONSTRAINT [FK_A_Tabdil_A_T_Anbar]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tabdil]  WITH CHECK ADD  CONSTRAINT [FK_A_Tabdil_A_T_Anbar2] FOREIGN KEY([Code_AN2])" & _
" REFERENCES [dbo].[A_T_Anbar] ([Code_AN]) ;ALTER TABLE [dbo].[A_Tabdil] CHECK CONSTRAINT [FK_A_Tabdil_A_T_Anbar2]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tabdil]  WITH CHECK ADD  CONSTRAINT [FK_A_Tabdil_User_Setting] FOREIGN KEY([Code_User])" & _
" REFERENCES [dbo].[User_Setting] ([Code_User]); ALTER TABLE [dbo].[A_Tabdil] CHECK CONSTRAINT [FK_A_Tabdil_User_Setting]", True)

            ' A_Tabdil_DTL rows have their own identity key and point at their header by Code_TB;
            ' Num_F is real here, unlike the money Num_F of A_Faktor_DTL.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_Tabdil_DTL](" & _
"[ID_FTB] [int] IDENTITY(1,1) NOT NULL," & _
"[Code_TB] [int] NOT NULL," & _
"[Code_K] [int] NOT NULL," & _
"[Num_F] [real] NOT NULL," & _
" CONSTRAINT [PK_A_Tabdil_DTL] PRIMARY KEY CLUSTERED (" & _
"[ID_FTB] ASC " & _
")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
") ON [PRIMARY]", True)

            ' No cascade is given, so an A_Tabdil header cannot be deleted while detail rows
            ' exist; Delete_All_Data, as rewritten in the 1391/01/10 block, deletes A_Tabdil_DTL
            ' before A_Tabdil for this reason.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tabdil_DTL]  WITH CHECK ADD  CONSTRAINT [FK_A_Tabdil_DTL_A_Tabdil] FOREIGN KEY([Code_TB]) " & _
" REFERENCES [dbo].[A_Tabdil] ([Code_TB])", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Tabdil_DTL] CHECK CONSTRAINT [FK_A_Tabdil_DTL_A_Tabdil]", True)
        End If

        If Update_Date < "1390/07/03" Then
            ' User_BGN is set to 1 on every existing A_Setting row, unlike the neighbouring
            ' settings that start at 0.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add User_BGN tinyint Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting set User_BGN = 1", True)
        End If
        If Update_Date < "1390/07/08" Then
            ' H_Onvan maps @Noe 0, 1 and 2 to three fixed Persian title strings; @Onvan starts as
            ' '', so any other code returns an empty string rather than NULL. The 1391/05/01 block
            ' writes the same three strings into H_Sarfasl.SF_SMS_Name.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION H_Onvan(@Noe tinyint) " & _
      "RETURNS varchar(50) AS " & _
      "BEGIN " & _
      "DECLARE @Onvan varchar(50) Set @Onvan =''" & _
      " if @Noe = 0 begin Set @Onvan = 'جناب آقای'  end" & _
      " if @Noe = 1 begin Set @Onvan = 'سرکار خانم'  end" & _
      " if @Noe = 2 begin Set @Onvan = 'مدیریت محترم'  end" & _
      " RETURN(@Onvan) " & _
      "END", True)
        End If
        If Update_Date < "1390/07/18" Then
            ' K_Internet has an int key Code_KI that inserts must supply, a K_Sanad link, and the
            ' same Noe_V, Peyghiry and Erja columns the 1390/01/10 block added to K_Variz.
            E_Data.Sql_Command(Frm_ST_Load, "" & _
"CREATE TABLE [dbo].[K_Internet](" & _
"[Code_KI] [int] NOT NULL," & _
"[Date_KI] [varchar](10) NOT NULL," & _
"[Price] [bigint] NOT NULL," & _
"[Code_HB] [int] NOT NULL," & _
"[Babat] [varchar](100) NOT NULL," & _
"[Code_Pr] [smallint] NULL," & _
"[Code_Hz] [smallint] NULL," & _
"[BGN] [tinyint] NOT NULL," & _
"[Code_KS] [int] NOT NULL," & _
"[Noe_V] [tinyint] NULL," & _
"[Peyghiry] [int] NULL," & _
"[Erja] [int] NULL," & _
" CONSTRAINT [PK_K_Internet] PRIMARY KEY CLUSTERED (" & _
"[Code_KI] ASC" & _
")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
") ON [PRIMARY]", True)

            ' Key changes in H_Hazineh, H_Project and K_HBank cascade into K_Internet; the K_Sanad
            ' link below has no cascade.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Internet]  WITH CHECK ADD  CONSTRAINT [FK_K_Internet_H_Hazineh] FOREIGN KEY([Code_Hz])" & _
"REFERENCES [dbo].[H_Hazineh] ([Code_Hz])" & _
" ON UPDATE CASCADE;" & _
"ALTER TABLE [dbo].[K_Internet] CHECK CONSTRAINT [FK_K_Internet_H_Hazineh]", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Internet]  WITH CHECK ADD  CONSTRAINT [FK_K_Internet_H_Project] FOREIGN KEY([Code_Pr])" & _
" REFERENCES [dbo].[H_Project] ([Code_Pr])" & _
" ON UPDATE CASCADE ;" & _
" ALTER TABLE [dbo].[K_Internet] CHECK CONSTRAINT [FK_K_Internet_H_Project]", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Internet]  WITH CHECK ADD  CONSTRAINT [FK_K_Internet_K_HBank] FOREIGN KEY([Code_HB])" & _
" REFERENCES [dbo].[K_HBank] ([Code_HB])" & _
" ON UPDATE CASCADE ;" & _
" ALTER TABLE [dbo].[K_Internet] CHECK CONSTRAINT [FK_K_Internet_K_HBank]", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Internet]  WITH CHECK ADD  CONSTRAINT [FK_K_Internet_K_Sanad] FOREIGN KEY([Code_KS])" & _
"REFERENCES [dbo].[K_Sanad] ([Code_KS]);" & _
"ALTER TABLE [dbo].[K_Internet] CHECK CONSTRAINT [FK_K_Internet_K_Sanad]", True)
            ' Code_KI must exist in K_Sanad before the reverse foreign key below, which forms the
            ' same kind of cycle as with K_Poshtiban; Delete_All_Data from the 1391/01/10 block
            ' sets it to NULL before deleting K_Internet and then K_Sanad.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Sanad] Add Code_KI Int Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[K_Sanad]  WITH CHECK ADD  CONSTRAINT [FK_K_Sanad_K_Internet] FOREIGN KEY([Code_KI])REFERENCES [dbo].[K_Internet] ([Code_KI]);" & _
                                            "ALTER TABLE [dbo].[K_Sanad] CHECK CONSTRAINT [FK_K_Sanad_K_Internet]", True)


            ' The description text written below contains the literal token @CODE@ inside a fixed
            ' Persian phrase and must fit varchar(60).
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Setting Add Sharh_I_Internet varchar(60) Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Setting  Set Sharh_I_Internet ='حواله اينترنتي @CODE@'", True)

            ' Positional insert of kind 40 with a Persian name and 255; without a column list the
            ' number of values has to equal K_Noe's column count, which includes Color_K_Noe from
            ' the 1389/10/20 block. A second run inserts the row again unless a key on the table
            ' rejects it.
            E_Data.Sql_Command(Frm_ST_Load, "Insert into K_Noe Values(40,'حواله اينترنتي',255)", True)

        End If
        If Update_Date < "1390/08/03" Then
            ' Get_User_OP turns a code 0 to 5 into a fixed Persian label; @Ret is never
            ' initialised, so any other code returns NULL, unlike H_Onvan, which returns ''.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION dbo.Get_User_OP " & _
    "(@NOE tinyint) " & _
    " RETURNS varchar(50) AS " & _
    "BEGIN " & _
    "Declare @Ret varchar(50)" & _
    " if @NOE = 0 Begin set @Ret = 'ورود كاربر' end" & _
    " if @NOE = 1 Begin set @Ret = 'خروج كاربر' end" & _
    " if @NOE = 2 Begin set @Ret = 'گزارشگيري' end" & _
    " if @NOE = 3 Begin set @Ret = 'حذف اطلاعات' end" & _
    " if @NOE = 4 Begin set @Ret = 'ذخيره اطلاعات' end" & _
    " if @NOE = 5 Begin set @Ret = 'اصلاح گزارش' end" & _
    " Return (@Ret) " & _
    "END", True)
        End If
        If Update_Date < "1390/08/08" Then
            ' Order matters: the foreign key from A_T_Kala must go before A_T_Mohal can be
            ' dropped, because SQL Server will not drop a table that a foreign key references, and
            ' Code_A_Mohal is removed last, once no constraint uses it.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_T_Kala] DROP CONSTRAINT [FK_A_T_Kala_A_T_Mohal]", True)
            E_Data.Sql_Command(Frm_ST_Load, "DROP TABLE [dbo].[A_T_Mohal]", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE A_T_Kala Drop Column Code_A_Mohal", True)
        End If

        If Update_Date < "1390/08/12" Then
            ' Overwrites EN_M in every User_Setting row with one fixed stored value, replacing the
            ' values written in the 1389/10/07 block.
            E_Data.Sql_Command(Frm_ST_Load, "Update User_Setting Set EN_M = '147E45FAB03B3872'", True)

            ' SMS_I_Setting has no key; the insert right after gives it one row with Code_IPn left
            ' NULL.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE SMS_I_Setting (IS_Timer tinyint Not Null,Timer tinyint Not Null,IS_I_Def tinyint Not Null,IS_I_GSM tinyint Not Null,Code_IPn Smallint Null)", True)

            E_Data.Sql_Command(Frm_ST_Load, "Insert into SMS_I_Setting Values(0,1,0,0,Null)", True)

            ' This first SMS_Template uses an identity key; the 1391/05/02 block drops and
            ' recreates it without identity, and the 1391/07/02 block renames its columns.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE SMS_Template (Code_Tmpl Smallint IDENTITY (1, 1) Not Null,Name_Tmpl varchar(50) Not Null,Matn_Tmpl Nvarchar(500) Not Null) ON [PRIMARY]", True)
            ' SMS_I_Panel has a smallint key that inserts must supply and a unique index on
            ' Name_IPn, so two rows cannot share a name.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[SMS_I_Panel]([Code_IPn] [smallint] NOT NULL,[Name_IPn] [varchar](50) NOT NULL,[User_IPn] [varchar](50) NOT NULL,[Pass_IPn] [varchar](50) NOT NULL,[Gid_IPN] [varchar](50) NOT NULL,[BGN] [tinyint] NOT NULL, CONSTRAINT [PK_SMS_I_Panel] PRIMARY KEY CLUSTERED ([Code_IPn] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY], CONSTRAINT [IX_SMS_I_Panel] UNIQUE NONCLUSTERED ([Name_IPn] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True)

        End If
        If Update_Date < "1390/08/15" Then
            ' FK_A_Faktor_DTL_A_Faktor is replaced once more, now cascading changes of
            ' A_Faktor.Code_F into detail rows while still refusing to delete a header that has
            ' details.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.A_Faktor_DTL DROP CONSTRAINT FK_A_Faktor_DTL_A_Faktor", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.A_Faktor_DTL ADD  CONSTRAINT FK_A_Faktor_DTL_A_Faktor FOREIGN KEY(Code_F) REFERENCES dbo.A_Faktor(Code_F) ON UPDATE  CASCADE  ON DELETE  NO ACTION ", True)

        End If
        If Update_Date < "1390/08/20" Then
            ' Noe_Taraz is added, every row is set to 1, and then specific codes are assigned.
            ' After the four updates, group 8 holds 3, group 9 holds 4, and every other group,
            ' including 10 and any code above 10, holds 1.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Groh Add Noe_Taraz Tinyint Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "Update H_Groh Set Noe_Taraz = 1 Where Noe_Taraz is Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "Update H_Groh Set Noe_Taraz = 1 Where Code_Groh < 8 Or Code_Groh = 10", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Groh Set Noe_Taraz = 3 Where Code_Groh = 8", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Groh Set Noe_Taraz = 4 Where Code_Groh = 9", True)
        End If

        If Update_Date < "1390/08/25" Then
            ' H_Noe_G_Taraz uses the same prefix match as H_Noe_Groh but returns the ancestor
            ' group's Noe_Taraz. That tinyint is converted into the varchar(50) variable, so an
            ' account under group 8 yields '3', and one with no matching ancestor yields ''.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[H_Noe_G_Taraz](@Code_H varchar(25)) " & _
                                           "RETURNS varchar(50) AS " & _
                                            "BEGIN declare @NS varchar(50)" & _
                                            vbTab & "Select @NS = Noe_Taraz  From H_Hesab H1" & _
                                            vbTab & "Inner Join dbo.H_Hesab AS H2 ON H1.Code_H = LEFT(H2.Code_H, LEN(H1.Code_H))" & _
                                            vbTab & "Inner Join H_Groh On H1.Code_Groh = H_Groh.Code_Groh" & _
                                            vbTab & "Where H1.Code_GH = H1.Code_H And H2.Code_H = @Code_H " & _
                                            "Return isnull(@NS,'') " & _
                                            "end", True)
        End If
        If Update_Date < "1390/09/02" Then
            ' K_Yaddasht has no key, so several rows may share a Date_Y.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE K_Yaddasht (Date_Y varchar(10) Not Null, Matn_Y Nvarchar(500) Not Null) ON [PRIMARY]", True)
            ' KH_Khadamat is a header table with an int key Code_KH that inserts must supply; it
            ' carries the same IS_Mal, Price_Mal and Price_Avarez fields earlier blocks added to
            ' A_Faktor.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[KH_Khadamat]([Code_KH] [int] NOT NULL,[Date_KH] [varchar](10) NOT NULL," & _
            vbTab & "[SN_KH] [varchar](12) NOT NULL," & vbTab & "[Code_H] [varchar](25) NOT NULL," & vbTab & "[Code_SF] [int] NULL," & vbTab & "[Code_Pr] [smallint] NULL," & vbTab & "[Code_Hz] [smallint] NULL," & _
            vbTab & "[Level_U] [tinyint] NOT NULL," & vbTab & "[Sharh_KH] [varchar](100) NOT NULL," & vbTab & "[Name_KH] [varchar](50) NOT NULL," & vbTab & "[Tavasot] [varchar](50) NOT NULL," & vbTab & "[Tel] [varchar](11) NOT NULL," & _
            vbTab & "[Takhfif_KH] [money] NOT NULL," & vbTab & "[Code_User] [int] NOT NULL," & vbTab & "[ID_SYS] [smallint] NOT NULL," & vbTab & "[BGN] [tinyint] NOT NULL," & vbTab & "[BGM] [tinyint] NOT NULL," & _
            vbTab & "[Price_Kol] [bigint] NOT NULL," & vbTab & "[IS_Mal] [bit] NULL," & vbTab & "[Price_Mal] [money] NULL," & vbTab & "[Price_Avarez] [money] NULL," & _
            " CONSTRAINT [PK_KH_Khadamat] PRIMARY KEY CLUSTERED ([Code_KH] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True)
            ' All five foreign keys of KH_Khadamat are added and enabled in one
            ' semicolon-separated batch; none cascades.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[KH_Khadamat]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_H_Hazineh] FOREIGN KEY([Code_Hz]) REFERENCES [dbo].[H_Hazineh] ([Code_Hz]);" & _
            "ALTER TABLE [dbo].[KH_Khadamat] CHECK CONSTRAINT [FK_KH_Khadamat_H_Hazineh];" & _
            "ALTER TABLE [dbo].[KH_Khadamat]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_H_Hesab] FOREIGN KEY([Code_H])" & _
            "REFERENCES [dbo].[H_Hesab] ([Code_H]);" & _
            "ALTER TABLE [dbo].[KH_Khadamat] CHECK CONSTRAINT [FK_KH_Khadamat_H_Hesab];" & _
            "ALTER TABLE [dbo].[KH_Khadamat]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_H_Project] FOREIGN KEY([Code_Pr]) REFERENCES [dbo].[H_Project] ([Code_Pr]);" & _
            "ALTER TABLE [dbo].[KH_Khadamat] CHECK CONSTRAINT [FK_KH_Khadamat_H_Project];" & _
            "ALTER TABLE [dbo].[KH_Khadamat]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_H_Sarfasl] FOREIGN KEY([Code_SF]) REFERENCES [dbo].[H_Sarfasl] ([Code_SF]);" & _
            "ALTER TABLE [dbo].[KH_Khadamat] CHECK CONSTRAINT [FK_KH_Khadamat_H_Sarfasl];" & _
            "ALTER TABLE [dbo].[KH_Khadamat]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]);" & _
            "ALTER TABLE [dbo].[KH_Khadamat] CHECK CONSTRAINT [FK_KH_Khadamat_User_Setting]", True)
            ' Defaults of '' and 0 let inserts omit SN_KH, Name_KH, Tavasot, Tel, BGM and
            ' Price_Avarez; the other NOT NULL columns must still be supplied.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_SN_KH]  DEFAULT ('') FOR [SN_KH];" & _
            "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_Name_KH]  DEFAULT ('') FOR [Name_KH];" & _
            "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_Tavasot]  DEFAULT ('') FOR [Tavasot];" & _
            "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_Tel]  DEFAULT ('') FOR [Tel];" & _
            "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_BGM]  DEFAULT ((0)) FOR [BGM];" & _
            "ALTER TABLE [dbo].[KH_Khadamat] ADD  CONSTRAINT [DF_KH_Khadamat_Price_Avarez]  DEFAULT ((0)) FOR [Price_Avarez]", True)

            ' KH_T_DTL rows, keyed by a smallint Code_KHS that inserts must supply, are what
            ' KH_Khadamat_DTL.Code_KHS points at; each names an A_Vahed row and an H_Hesab row,
            ' with H_Sarfasl optional.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[KH_T_DTL]" & _
            "([Code_KHS] [smallint] NOT NULL,[Name_KHS] [varchar](50) NOT NULL,Code_Vh Smallint Not Null,[Code_H] [varchar](25) NOT NULL," & _
            "[Code_SF] [int] NULL,[BGN] [tinyint] NOT NULL, CONSTRAINT [PK_KH_T_DTL] PRIMARY KEY CLUSTERED (" & vbTab & "[Code_KHS] ASC)" & _
            "WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) " & _
            "ON [PRIMARY]) ON [PRIMARY] ;" & _
            "ALTER TABLE [dbo].[KH_T_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_T_DTL_H_Hesab] FOREIGN KEY([Code_H])" & _
            "REFERENCES [dbo].[H_Hesab] ([Code_H]);" & _
            "ALTER TABLE [dbo].[KH_T_DTL] CHECK CONSTRAINT [FK_KH_T_DTL_H_Hesab];" & _
            "ALTER TABLE [dbo].[KH_T_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_T_DTL_H_Sarfasl] FOREIGN KEY([Code_SF])" & _
            "REFERENCES [dbo].[H_Sarfasl] ([Code_SF]);" & _
            "ALTER TABLE [dbo].[KH_T_DTL] CHECK CONSTRAINT [FK_KH_T_DTL_H_Sarfasl];" & _
            "ALTER TABLE [dbo].[KH_T_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_T_DTL_A_Vahed] FOREIGN KEY([Code_VH])" & _
            "REFERENCES [dbo].[A_Vahed] ([Code_VH]);" & _
            "ALTER TABLE [dbo].[KH_T_DTL] CHECK CONSTRAINT [FK_KH_T_DTL_A_Vahed]", True)


            ' KH_Khadamat_DTL has an identity key; its link to the header is replaced in the
            ' 1390/09/06 block with one that cascades updates and deletes.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[KH_Khadamat_DTL]([ID_KH] [int] IDENTITY(1,1) NOT NULL,[Code_KH] [int] NOT NULL," & _
                                            vbTab & "[Code_KHS] [smallint] NOT NULL," & vbTab & "[Sharh] [varchar](100) NOT NULL," & vbTab & "[Price] [bigint] NOT NULL," & vbTab & "[Num_KH] [money] NOT NULL, " & _
                                            "CONSTRAINT [PK_KH_Khadamat_DTL] PRIMARY KEY CLUSTERED (" & vbTab & "[ID_KH] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY];" & _
              "ALTER TABLE [dbo].[KH_Khadamat_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_DTL_KH_Khadamat] FOREIGN KEY([Code_KH])" & _
             "REFERENCES [dbo].[KH_Khadamat] ([Code_KH]);" & _
             "ALTER TABLE [dbo].[KH_Khadamat_DTL] CHECK CONSTRAINT [FK_KH_Khadamat_DTL_KH_Khadamat];" & _
            "ALTER TABLE [dbo].[KH_Khadamat_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_DTL_KH_T_DTL] FOREIGN KEY([Code_KHS]) REFERENCES [dbo].[KH_T_DTL] ([Code_KHS]);" & _
             "ALTER TABLE [dbo].[KH_Khadamat_DTL] CHECK CONSTRAINT [FK_KH_Khadamat_DTL_KH_T_DTL]", True)

            ' A_Hazine gains a nullable Code_KH, and its Code_F becomes nullable, so a row can
            ' refer to KH_Khadamat instead of A_Faktor.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Hazine Add Code_KH Int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Hazine Alter Column Code_F Int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Hazine]  WITH CHECK ADD  CONSTRAINT [FK_A_Hazine_KH_Khadamat] FOREIGN KEY([Code_KH]) REFERENCES [dbo].[KH_Khadamat] ([Code_KH]);" & _
            "ALTER TABLE [dbo].[A_Hazine] CHECK CONSTRAINT [FK_A_Hazine_KH_Khadamat]", True)

            ' Rows whose Code_F names no A_Faktor row are deleted first, because adding the
            ' foreign key WITH CHECK validates existing rows and would stop on them. Rows with a
            ' NULL Code_F stay, since NULL NOT IN (...) is never true.
            E_Data.Sql_Command(Frm_ST_Load, "Delete FROM A_Hazine   Where Code_F Not in (Select Code_F From A_Faktor)", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Hazine]  WITH CHECK ADD  CONSTRAINT [FK_A_Hazine_A_Faktor] FOREIGN KEY([Code_F]) REFERENCES [dbo].[A_Faktor] ([Code_F]);" & _
            "ALTER TABLE [dbo].[A_Hazine] CHECK CONSTRAINT [FK_A_Hazine_A_Faktor]", True)

            ' The same steps for A_Vizit: nullable Code_KH with its checked link, Code_F made
            ' nullable, orphans deleted, then the checked link to A_Faktor.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Vizit Add Code_KH Int Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Vizit Alter Column Code_F Int Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Vizit]  WITH CHECK ADD  CONSTRAINT [FK_A_Vizit_KH_Khadamat] FOREIGN KEY([Code_KH]) REFERENCES [dbo].[KH_Khadamat] ([Code_KH]);" & _
            "ALTER TABLE [dbo].[A_Vizit] CHECK CONSTRAINT [FK_A_Vizit_KH_Khadamat]", True)
            E_Data.Sql_Command(Frm_ST_Load, "Delete FROM A_Vizit   Where Code_F Not in (Select Code_F From A_Faktor)", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Vizit]  WITH CHECK ADD  CONSTRAINT [FK_A_Vizit_A_Faktor] FOREIGN KEY([Code_F]) REFERENCES [dbo].[A_Faktor] ([Code_F]);" & _
            "ALTER TABLE [dbo].[A_Vizit] CHECK CONSTRAINT [FK_A_Vizit_A_Faktor]", True)

        End If

        If Update_Date < "1390/09/05" Then
            ' The description template carries the literal tokens @CODE@ and @DATE@ in a fixed
            ' Persian phrase, is written to every A_Setting row, and is bounded by varchar(60).
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Sharh_A_Faktor_KH Varchar(60)", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting Set Sharh_A_Faktor_KH = 'فاكتور خدمات شماره @CODE@ به تاريخ @DATE@'", True)


            ' HS_SSanad gains a nullable link to KH_Khadamat alongside its Code_FA link to
            ' A_Faktor.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_SSanad Add Code_KH Int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_KH_Khadamat] FOREIGN KEY([Code_KH]) REFERENCES [dbo].[KH_Khadamat] ([Code_KH]);" & _
            "ALTER TABLE [dbo].[HS_SSanad] CHECK CONSTRAINT [FK_HS_SSanad_KH_Khadamat]", True)

        End If
        If Update_Date < "1390/09/06" Then
            ' Replaces the detail link so that deleting or renumbering a KH_Khadamat header also
            ' deletes or renumbers its KH_Khadamat_DTL rows; Delete_All_Data relies on this when
            ' it deletes KH_Khadamat without deleting those details itself.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[KH_Khadamat_DTL] DROP CONSTRAINT [FK_KH_Khadamat_DTL_KH_Khadamat]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[KH_Khadamat_DTL]  WITH CHECK ADD  CONSTRAINT [FK_KH_Khadamat_DTL_KH_Khadamat] FOREIGN KEY([Code_KH])" & _
            " REFERENCES [dbo].[KH_Khadamat] ([Code_KH]) ON UPDATE CASCADE ON DELETE CASCADE;" & _
            " ALTER TABLE [dbo].[KH_Khadamat_DTL] CHECK CONSTRAINT [FK_KH_Khadamat_DTL_KH_Khadamat]", True)
        End If

        If Update_Date < "1390/10/15" Then
            ' A_Hazine's link to A_Faktor now deletes dependent A_Hazine rows with their invoice;
            ' the drop, add and enable run as one semicolon-separated batch.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Hazine] DROP CONSTRAINT [FK_A_Hazine_A_Faktor];" & _
            "ALTER TABLE [dbo].[A_Hazine] WITH CHECK ADD  CONSTRAINT [FK_A_Hazine_A_Faktor] FOREIGN KEY([Code_F]) REFERENCES [dbo].[A_Faktor] ([Code_F]) ON DELETE CASCADE;" & _
            "ALTER TABLE [dbo].[A_Hazine] CHECK CONSTRAINT [FK_A_Hazine_A_Faktor]", True)
        End If

        If Update_Date < "1390/12/20" Then
            ' Price_M, Price_M2 and Zarib_Z are added first because the view created next selects
            ' them, and a view naming a missing column cannot be created.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_Tolid Add Price_M Money Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_Tabdil_DTL Add Price_M Money Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_Tolid_DTL Add Price_M Money Null,Price_M2 Money Null,Zarib_Z real Null", True)

            ' V_TmpRialy stacks five sources under one column set tagged by Kind: F for
            ' A_Faktor_DTL lines, TD and TZ for A_Tolid_DTL rows by Code_AN and Code_AN2, TM for
            ' A_Tolid headers, TB for A_Tabdil_DTL lines. For F rows Price is Price when Noe_F is
            ' 11, Price_M for 12, 21 or 22, else NULL; TZ rows appear only where Code_AN2 is set.
            ' It reads A_Faktor.Code_AN, so the 1391/09/09 block, which drops that column,
            ' recreates the view.
            E_Data.Sql_Command(Frm_ST_Load, "Create View V_TmpRialy as" & _
            " SELECT a.Date_F AS Date_, a.Code_AN, a.Code_F AS Code, b.Code_K, b.ID_FF AS Id, b.Num_F, b.Zarib, CASE WHEN a.Noe_F = 11 THEN b.Price WHEN (a.Noe_F IN (12, 21, 22)) " & _
                                                "THEN b.Price_M END AS Price, a.Noe_F AS Noe, 'F' AS Kind, 0 AS Z_Zayeat, ID_FF_B AS Id_b" & _
                                                " FROM A_Faktor a JOIN A_Faktor_DTL b ON a.Code_F = b.Code_F" & _
                                                " UNION ALL" & _
                                                " SELECT a.Date_T, b.Code_AN, a.Code_t AS Code, b.Code_K, b.ID_FT AS Id, b.Num_F, 1 AS Zarib, b.Price_M AS Price, a.Noe_F AS Noe, 'TD' AS kind, 0" & _
                                                " AS Z_Zayeat, NULL AS Id_b" & _
                                                " FROM A_Tolid a JOIN A_Tolid_DTL b ON a.Code_T = b.Code_T" & _
                                                " UNION ALL" & _
                                                " SELECT a.Date_T, b.Code_AN2, a.Code_t AS Code, b.Code_K, b.ID_FT AS Id, b.Num_F, 1 AS Zarib, b.Price_M2 AS Price, a.Noe_F AS Noe, 'TZ' AS kind," & _
                                                " Zarib_Z AS Z_Zayeat, NULL AS Id_b" & _
                                                " FROM A_Tolid a JOIN A_Tolid_DTL b ON a.Code_T = b.Code_T" & _
                                                " WHERE b.Code_AN2 IS NOT NULL" & _
                                                " UNION ALL" & _
                                                " SELECT Date_T, Code_AN, Code_t AS Code, Code_K, Code_t AS Id, Num_K, 1 AS Zarib, Price_M AS Price, Noe_F AS Noe, 'TM' AS kind, 0 AS Z_Zayeat," & _
                                                " NULL AS Id_b" & _
                                                " FROM A_Tolid" & _
                                                " UNION ALL" & _
                                                " SELECT a.Date_TB, A.Code_AN, a.Code_TB AS Code, b.Code_K, b.ID_FTB AS Id, b.Num_F, 1 AS Zarib, b.Price_M AS Price, a.Noe_F AS Noe, 'TB' AS kind," & _
                                                " 0 AS Z_Zayeat, NULL AS Id_b" & _
                                                " FROM A_Tabdil a JOIN  A_Tabdil_DTL b ON a.Code_Tb = b.Code_Tb", True)
            ' A_MinRate returns the quantity-weighted average Price of one Code_K in one Code_AN
            ' over rows strictly before @Date_, using Noe 11 rows of Kind F and Noe 30 rows of
            ' kinds TM and TZ. With 10 units at 1000 and 30 at 1200: (10000 + 36000) / 40 = 1150,
            ' rounded to whole units. With no matching rows SUM gives NULL and the result becomes
            ' 0.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[A_MinRate]" & _
    "(@Code_K Int,@Code_AN Int,@Date_ varchar(10))" & _
    " RETURNS real AS   " & _
    "BEGIN  Declare @MJ money" & _
    " Set @MJ = (Select round(Sum(Price * Num_F)/SUM (Num_F),0) From V_TmpRialy Where Code_AN = @Code_AN AND Code_K = @Code_K  " & _
                 " And Date_ < @Date_ and ((Noe = 11 and Kind = 'F') or (Noe= 30 and Kind in('TM','TZ'))))" & _
    " Set @MJ = isnull(@MJ,0)" & _
    " Return @MJ" & _
    " END", True)


            ' A_Noe_F returns a fixed Persian label for each code 11, 12, 20, 21, 22, 30 and 40;
            ' any other code returns NULL. The 1391/11/07 block adds code 31.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION A_Noe_F(@Noe tinyint) " & _
                                       "RETURNS Varchar(25) as " & _
                                        "Begin Declare @Name_Noe varchar(25)" & _
                                        " if @Noe = 11 Begin Set @Name_Noe = 'فاكتور خريد' end " & _
                                        " if @Noe = 12 Begin Set @Name_Noe = 'برگشت از خريد' end " & _
                                        vbTab & "if @Noe = 20 Begin Set @Name_Noe = 'پيش فاكتور' end " & _
                                        vbTab & "if @Noe = 21 Begin Set @Name_Noe = 'فاكتور فروش' end " & _
                                        vbTab & "if @Noe = 22 Begin Set @Name_Noe = 'برگشت از فروش' end " & _
                                        vbTab & "if @Noe = 30 Begin Set @Name_Noe = 'توليد' end " & _
                                        vbTab & "if @Noe = 40 Begin Set @Name_Noe = 'انتقال بين انبار' end " & _
                                        "Return @Name_Noe " & _
                                        "End", True)

            ' Two more scripts are read from Frm_ST_Load controls, TextBox5 then txt_SP_Rialy, and
            ' run after the view and functions above have been created.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.TextBox5.Text, True)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Rialy.Text, True)

            ' HS_SSanad.ID_A_RI is nullable and tied to A_Rialy.ID_A_Ri; the constraint is added
            ' and enabled in one batch.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_SSanad Add ID_A_RI Int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_SSanad]  WITH CHECK ADD  CONSTRAINT [FK_HS_SSanad_A_Rialy] FOREIGN KEY([ID_A_RI])" & _
" REFERENCES [dbo].[A_Rialy] ([ID_A_Ri]);ALTER TABLE [dbo].[HS_SSanad] CHECK CONSTRAINT [FK_HS_SSanad_A_Rialy]", True)

        End If
        If Update_Date < "1391/01/10" Then
            ' This rewrite extends Delete_All_Data to newer tables: K_Sanad.Code_KI is cleared
            ' with the other links, K_Internet goes before K_Sanad, and A_Tabdil_DTL, A_Tabdil,
            ' K_Daste and KH_Khadamat are appended. A_Hazine and A_Vizit, which can reference
            ' KH_Khadamat, are deleted earlier in the same list, and KH_Khadamat_DTL rows go by
            ' cascade.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Procedure [dbo].[Delete_All_Data] " & _
                                                   " As Update HS_SSanad Set Code_FA = null,Code_KS = null ,ID_SH = null ,ID_Mach = null" & _
                                               " Update K_Sanad Set Code_Check = null,Code_KN = null,Code_VR  = null,Code_VC = Null ,Code_PS =NULL,Code_HB =NULL ,Code_KI = Null" & _
                                               " Delete From HS_Mach" & vbTab & "Delete From HS_Sanad  Delete From K_Poshtiban" & vbTab & "Delete From K_Check_S" & vbTab & "Delete From K_Naghd" & vbTab & "Delete From K_V_Check" & _
                                                vbTab & "Delete From K_Variz" & vbTab & "Delete From K_Internet Delete From K_Sanad" & vbTab & "Delete From K_SSanad" & vbTab & "Delete From A_Vizit" & vbTab & "Delete From A_Tolid_DTL" & _
                                                 vbTab & "Delete From A_Tolid" & vbTab & "Delete From A_Hazine" & vbTab & "Delete From A_Faktor_DTL" & vbTab & "Delete From A_Faktor Delete From A_Tabdil_DTL " & _
                                                 " Delete From A_Tabdil Delete From K_Daste Delete From KH_Khadamat ", True)
            ' A_Mojody sums Num_F * Noe_FF from A_Mojody_List for one item, so the sign of Noe_FF
            ' decides whether a row adds or subtracts. The five If tests are independent, so a
            ' later match overwrites an earlier one: with @Code_F 0, @Code_AN 5 and @Date_F
            ' '1391/01/10', the second test sums all dates and the third replaces that with the
            ' total before the date. With @Code_F set and @Date_F '', the date is read from
            ' A_Faktor and that invoice's own lines are excluded.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER FUNCTION [dbo].[A_Mojody]" & _
    "(@Code_K Int,@Code_AN Int,@Code_F int,@Date_F varchar(10))" & _
    " RETURNS real " & _
    "AS " & _
    "BEGIN  declare @MJ Real" & _
    " if @Code_F = 0 AND @Code_AN = 0 begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K End" & _
    " if @Code_F = 0 AND @Code_AN > 0 begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K AND Code_AN = @Code_AN End" & _
    " if @Code_F = 0 And @Date_F <> '' Begin  Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K And Date_F < @Date_F AND Code_AN = @Code_AN End" & _
    " if @Code_F <> 0 And @Date_F <> '' Begin Select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K AND Code_F <> @Code_F And Date_F <= @Date_F AND Code_AN = @Code_AN End" & _
    " if @Code_F <> 0 And @Date_F = '' Begin  Select @Date_F = Date_F From A_Faktor Where Code_F = @Code_F AND Code_AN = @Code_AN  " & _
    " select @MJ = Sum(Num_F * Noe_FF) From A_Mojody_List Where Code_K = @Code_K AND Code_F <> @Code_F And Date_F <= @Date_F  AND Code_AN = @Code_AN  End" & _
    " Set @MJ = isnull(@MJ,0)" & _
    " Return @MJ END ", True)


            ' Bed_Bes returns the absolute amount on one side only: @bs 1 keeps a positive @Jame,
            ' @bs 2 a negative one, and every other case returns 0. For @Jame -500, @bs 2 gives
            ' 500 and @bs 1 gives 0.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER FUNCTION [dbo].[Bed_Bes] " & _
                                           "(@bs tinyint,@Jame bigint) RETURNS bigint AS  " & _
    "BEGIN declare @Bed bigint set @Bed = 0" & _
    " if @bs = 1 And @Jame > 0  begin  set @Bed= abs(@Jame) end" & _
    " if @bs = 2 And @Jame < 0  begin  set @Bed= abs(@Jame) end" & _
    " return @Bed " & _
    "END", True)

        End If

        If Update_Date < "1391/01/21" Then
            ' SMS_Send is created without a key; the primary key on ID_Send is added next WITH
            ' NOCHECK, and the two foreign keys after it cascade key updates from User_Setting and
            ' SMS_I_Panel. Mobile, Matn_Send and Date_Send are pinned to Arabic_CI_AS collation,
            ' and Code_IPn is nullable.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[SMS_Send] " & _
            "([ID_Send] [int] IDENTITY (1, 1) NOT NULL ," & _
            "[Code_SMS] [int] NULL ," & _
            "[Mobile] [varchar] (15) COLLATE Arabic_CI_AS NOT NULL,Onvan Varchar(50) Not Null," & _
            "[Matn_Send] [nvarchar] (1000) COLLATE Arabic_CI_AS NOT NULL ," & _
            "[Date_Send] [varchar] (10) COLLATE Arabic_CI_AS NOT NULL ," & _
            "[Time_Send] [smalldatetime] NOT NULL ," & _
            "[BGN] [tinyint] NOT NULL ," & _
            "[Refrence] [bigint] NULL ," & _
            "[Time_Delivery] [smalldatetime] NULL,Code_User Int Not Null,Code_IPn Smallint Null" & _
            ") ON [PRIMARY]", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[SMS_Send] WITH NOCHECK ADD" & _
            " CONSTRAINT [PK_SMS_Send] PRIMARY KEY  CLUSTERED" & _
            " (" & _
                            "[ID_Send]" & _
            ")  ON [PRIMARY] ", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[SMS_Send] ADD" & _
                        " CONSTRAINT [FK_SMS_Send_User_Setting] FOREIGN KEY" & _
                        " ([Code_User]) REFERENCES [dbo].[User_Setting] (" & _
                                            "[Code_User]) ON UPDATE CASCADE ", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[SMS_Send] ADD" & _
                        " CONSTRAINT [FK_SMS_Send_SMS_I_Panel] FOREIGN KEY" & _
                        " ([Code_IPn]) REFERENCES [dbo].[SMS_I_Panel] (" & _
                                            "[Code_IPn]) ON UPDATE CASCADE ", True)

        End If

        If Update_Date < "1391/02/03" Then
            ' The K_SSanad link is dropped, rows whose Code_KS has no K_Sanad are deleted, and the
            ' link is re-added with cascade; without the delete, the WITH CHECK add would stop on
            ' those rows. Afterwards deleting a K_Sanad row deletes its K_SSanad rows.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_SSanad Drop CONSTRAINT FK_K_SSanad_K_Sanad", True)

            E_Data.Sql_Command(Frm_ST_Load, "Delete From K_SSanad  Where Code_KS Not In(Select Code_KS From K_Sanad)", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_SSanad WITH CHECK ADD CONSTRAINT FK_K_SSanad_K_Sanad FOREIGN KEY(Code_KS)" & _
            " REFERENCES K_Sanad (Code_KS)" & _
            " ON UPDATE CASCADE ON DELETE CASCADE", True)
            ' K_SSanad rows are also deleted with the H_Sarfasl row they name, since this link
            ' cascades deletes as well.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE K_SSanad WITH CHECK ADD CONSTRAINT FK_K_SSanad_H_Sarfasl FOREIGN KEY(Code_SF)" & _
            " REFERENCES H_Sarfasl (Code_SF)" & _
            " ON UPDATE CASCADE ON DELETE CASCADE", True)
            ' HS_SSanad.Code_KS is now tied to K_Sanad without cascade, which is why
            ' Delete_All_Data sets Code_KS to NULL before deleting K_Sanad.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE HS_SSanad WITH CHECK ADD CONSTRAINT FK_HS_SSanad_K_Sanad FOREIGN KEY(Code_KS)" & _
            " REFERENCES K_Sanad (Code_KS)", True)

            ' Delete_All_Hesab is rewritten to also empty KH_T_DTL, early in the list, before
            ' H_Sarfasl and H_Hesab, which its foreign keys reference.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Procedure dbo.Delete_All_Hesab " & _
                             " As " & _
                             vbTab & "Delete From H_Sarfasl_H" & _
                             " Delete from KH_T_DTL" & _
                             " Delete From K_Sandogh" & _
                             vbTab & "Delete From K_Daste" & _
                             vbTab & "Delete From K_HBank" & _
                            vbTab & "Delete From A_T_Vizitor" & _
                                vbTab & "Delete From H_Sarfasl" & _
                                vbTab & "Delete From H_Project " & _
                                vbTab & "Delete From H_Hazineh" & _
                                vbTab & "Delete From A_Setting" & _
                                vbTab & "Delete From A_T_Hazine" & _
                                vbTab & "Delete From A_Vahed_K " & _
                                vbTab & "Delete From A_T_Kala" & _
                                vbTab & "Delete From A_T_Hesab " & _
                                vbTab & "Delete From H_Hesab", True)

        End If

        If Update_Date < "1391/04/31" Then
            ' The four new columns are added nullable and filled with '' on every row, and only
            ' then is Serial_SF made NOT NULL; adding a NOT NULL column without a default to a
            ' table that has rows is refused. The other three stay nullable.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Sarfasl Add Serial_SF varchar(20),Post_SF varchar(10),Sabt_SF varchar(10),Meli_SF varchar(15)", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Sarfasl Set Serial_SF='',Post_SF='',Sabt_SF='',Meli_SF=''", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Sarfasl Alter Column Serial_SF varchar(20) Not Null", True)
        End If

        If Update_Date < "1391/05/01" Then
            ' SF_SMS_Name changes from tinyint to varchar(50) NOT NULL, turning existing numbers
            ' into the text '0', '1' and '2', which the three updates replace with the same
            ' Persian titles H_Onvan returns for codes 0, 1 and 2. NOT NULL needs every row to
            ' already hold a value here.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Sarfasl Alter Column SF_SMS_Name varchar(50) Not Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Sarfasl Set SF_SMS_Name = 'جناب آقای' Where SF_SMS_Name = '0'", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Sarfasl Set SF_SMS_Name = 'سرکار خانم' Where SF_SMS_Name = '1'", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Sarfasl Set SF_SMS_Name = 'مدیریت محترم' Where SF_SMS_Name = '2'", True)
        End If

        If Update_Date < "1391/05/02" Then
            ' Same add, fill, tighten order for SMS_I_Panel: Noe and IS_Proxy end NOT NULL at 0,
            ' while Proxy_Add, Proxy_Port, Proxy_User and Proxy_Pass are filled with '' or 0 but
            ' stay nullable.
            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE SMS_I_Panel Add Noe tinyint Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update SMS_I_Panel Set Noe = 0", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE SMS_I_Panel Alter column Noe tinyint Not Null", True)

            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE SMS_I_Panel Add IS_Proxy tinyint Null,Proxy_Add varchar(50), Proxy_Port Int, Proxy_User varchar(50), Proxy_Pass varchar(50)", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update SMS_I_Panel Set Noe = 0,IS_Proxy =0, Proxy_Add ='', Proxy_Port=0, Proxy_User='', Proxy_Pass=''", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE SMS_I_Panel Alter column IS_Proxy tinyint Not Null", True)

            ' SMS_Recive has an identity key ID_RCV; Code_IPN is tied to SMS_I_Panel and Code_SMS
            ' to H_Sarfasl.Code_SF by the next two constraints, both cascading key updates.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE SMS_Recive" & _
            "([ID_RCV] [int] IDENTITY(1,1) NOT NULL," & _
            "[Mobile] [varchar](17) NOT NULL," & _
            "[Matn_Rcv] [nvarchar](500) NOT NULL," & _
            "[Date_Rcv] [varchar](10) NOT NULL," & _
            "[Time_Rcv] [smalldatetime] NOT NULL," & _
            "[Code_IPN] [smallint] NULL," & _
            vbTab & "[Code_SMS] [int] NULL " & _
            " CONSTRAINT [PK_SMS_Recive] PRIMARY KEY CLUSTERED (ID_RCV ASC)" & _
            "WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) " & _
            "ON [PRIMARY]) ON [PRIMARY]", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[SMS_Recive] ADD" & _
                        " CONSTRAINT [FK_SMS_Recive_SMS_I_Panel] FOREIGN KEY" & _
                        " ([Code_IPn]) REFERENCES [dbo].[SMS_I_Panel] (" & _
                                            "[Code_IPn]) ON UPDATE CASCADE ", True)

            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[SMS_Recive] ADD" & _
                        " CONSTRAINT [FK_SMS_Recive_H_Sarfasl] FOREIGN KEY" & _
                        " ([Code_SMS]) REFERENCES [dbo].[H_Sarfasl] (" & _
                                            "[Code_SF]) ON UPDATE CASCADE ", True)
            ' Dropping SMS_Template discards every stored row; the table is recreated with
            ' Code_Tmpl as a plain smallint, so inserts must now supply its value.
            E_Data.Sql_Command(Frm_ST_Load, "Drop TABLE SMS_Template", True)

            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE SMS_Template (Code_Tmpl Smallint Not Null,Name_Tmpl varchar(50) Not Null,Matn_Tmpl Nvarchar(500) Not Null) ON [PRIMARY]", True)

        End If

        If Update_Date < "1391/05/03" Then
            ' FindSmsName looks up an H_Sarfasl row by Code_SF when @Code is neither NULL nor 0,
            ' otherwise by Mobile_SF when @Mb is non-empty, and returns LName_SF, a space and
            ' Fame_SF. If nothing matches, or either part is NULL under the default
            ' CONCAT_NULL_YIELDS_NULL setting, the result is NULL.
            E_Data.Sql_Command(Frm_ST_Load, "Create Function FindSmsName(@Code int,@Mb  Varchar(50)) " & _
                "Returns varchar(100) As Begin " & _
                "Declare @NAME varchar(100) " & _
                "if Isnull(@Code,0) <> 0 Select @NAME =LName_SF + ' ' + Fame_SF From H_Sarfasl Where Code_SF = @Code" & _
                " else if Isnull(@Mb,'') <> '' Select @NAME =LName_SF + ' ' + Fame_SF From H_Sarfasl Where Mobile_SF = @Mb" & _
                " Return @NAME" & _
                " End", True)
        End If

        If Update_Date < "1391/05/04" Then
            ' User_Save_Report stores SQL text per row in SQL_Del, SQL_Create, SQL_Create2 and
            ' Parametr under an identity key; SQL_Create and SQL_Create2 each hold up to 4000
            ' characters.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[User_Save_Report](" & _
"[ID_SR] [smallint] IDENTITY(1,1) NOT NULL," & _
vbTab & "[Name_SR] [varchar](50) NOT NULL," & _
"[Description_SR] [varchar](150) NOT NULL," & _
vbTab & "[Code_User] [int] NULL," & _
vbTab & "[IS_Public] [bit] NOT NULL," & _
vbTab & "[IS_Main] [bit] NOT NULL," & _
"[Noe_Report] [tinyint] NOT NULL," & _
"[SQL_Del] [nvarchar](500) NOT NULL," & _
"[SQL_Create] [nvarchar](4000) NOT NULL," & _
"[SQL_Create2] [nvarchar](4000) NOT NULL," & _
"[Parametr] [nvarchar](500) NOT NULL," & _
vbTab & "[BGN] [tinyint] NOT NULL," & _
" CONSTRAINT [PK_User_Save_Report] PRIMARY KEY CLUSTERED (" & _
"[ID_SR] ASC" & _
")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
") ON [PRIMARY]", True)
            ' ON DELETE SET NULL keeps a user's saved reports when that user is deleted, with
            ' Code_User cleared; this works only because Code_User is nullable in the table.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[User_Save_Report]  WITH CHECK ADD  CONSTRAINT [FK_User_Save_Report_User_Setting] " & _
"FOREIGN KEY([Code_User])" & _
                       "REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE ON DELETE SET NULL ; ALTER TABLE [dbo].[User_Save_Report] CHECK CONSTRAINT [FK_User_Save_Report_User_Setting]", True)
        End If
        If Update_Date < "1391/06/30" Then
            ' SMS_Setting holds one row keyed by ID_Setting; the insert below names every column,
            ' so its VALUES follow that list rather than the table's declared order.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE dbo.SMS_Setting(" & _
            "ID_Setting smallint NOT NULL," & _
                vbTab & "SendTimeout tinyint NOT NULL," & _
                    vbTab & "SendInterval tinyint NOT NULL," & _
                    vbTab & "RetryTimes tinyint NOT NULL," & _
                    vbTab & "M_Error tinyint NOT NULL," & _
                    vbTab & "CM_SMSValidity tinyint NOT NULL," & _
                    vbTab & "AutoDeleteNewSMS tinyint NOT NULL," & _
                    vbTab & "AutoDeleteAllReport tinyint NOT NULL," & _
                    vbTab & "CM_ConnectionMode tinyint NOT NULL," & _
                    vbTab & "CM_Protocol tinyint NOT NULL," & _
                    vbTab & "CM_Port tinyint NOT NULL," & _
                    vbTab & "Parameter int NOT NULL," & _
                    vbTab & "PINCode varchar(15) NOT NULL," & _
                    vbTab & "RequestDeliveryReport tinyint NOT NULL," & _
                    " CONSTRAINT PK_SMS_Setting PRIMARY KEY CLUSTERED " & _
                    "(" & _
                        "ID_Setting ASC" & _
                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                ") ON [PRIMARY]", True)

            E_Data.Sql_Command(Frm_ST_Load, "Insert into SMS_Setting(ID_Setting,SendTimeout,SendInterval,RetryTimes,M_Error,CM_SMSValidity,AutoDeleteNewSMS,AutoDeleteAllReport,CM_ConnectionMode,CM_Protocol,CM_Port,Parameter,PINCode,RequestDeliveryReport) " & _
            "values (1,28,1,1,30,5,1,1,0,0,10,115200,'',1)", True)
        End If
        If Update_Date < "1391/07/02" Then
            ' Sets session options in one transaction, then renames SMS_Template's three columns
            ' through temporary names to Code_SMS_Template, Name_SMS_Template and
            ' Matn_SMS_Template with sp_rename in a second transaction, so the renames commit
            ' together. SQL using Code_Tmpl, Name_Tmpl or Matn_Tmpl no longer resolves once this
            ' has run.
            E_Data.Sql_Command(Frm_ST_Load, "BEGIN TRANSACTION SET QUOTED_IDENTIFIER ON SET ARITHABORT ON SET NUMERIC_ROUNDABORT OFF SET CONCAT_NULL_YIELDS_NULL ON SET ANSI_NULLS ON SET ANSI_PADDING ON SET ANSI_WARNINGS ON COMMIT" & _
                                           " BEGIN TRANSACTION;EXECUTE sp_rename N'dbo.SMS_Template.Code_Tmpl', N'Tmp_Code_SMS_Template_3', 'COLUMN' ;EXECUTE sp_rename N'dbo.SMS_Template.Name_Tmpl', N'Tmp_Name_SMS_Template_4', 'COLUMN' ;EXECUTE sp_rename N'dbo.SMS_Template.Matn_Tmpl', N'Tmp_Matn_SMS_Template_5', 'COLUMN' " & _
                                           ";EXECUTE sp_rename N'dbo.SMS_Template.Tmp_Code_SMS_Template_3', N'Code_SMS_Template', 'COLUMN' ;EXECUTE sp_rename N'dbo.SMS_Template.Tmp_Name_SMS_Template_4', N'Name_SMS_Template', 'COLUMN' ;EXECUTE sp_rename N'dbo.SMS_Template.Tmp_Matn_SMS_Template_5', N'Matn_SMS_Template', 'COLUMN' ;ALTER TABLE dbo.SMS_Template SET (LOCK_ESCALATION = TABLE);COMMIT", True)

        End If

        If Update_Date < "1391/07/08" Then
            ' HS_Tankhah headers carry an int key Code_TN that inserts must supply and a checked
            ' User_Setting link; Date_Update has no default, so inserts must supply it too.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[HS_Tankhah](" & _
"[Code_TN] [int] NOT NULL," & _
"[Date_TN] [varchar](10) NOT NULL," & _
"[Sharh_TN] [varchar](50) NOT NULL," & _
"[Code_User] [int] NOT NULL," & _
vbTab & "[Date_Update] [smalldatetime] NOT NULL," & _
vbTab & "[BGN] [tinyint] NOT NULL," & _
" CONSTRAINT [PK_HS_Tankhah] PRIMARY KEY CLUSTERED ([Code_TN] ASC) ON [PRIMARY])" & _
" ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Tankhah]  WITH CHECK ADD  CONSTRAINT [FK_HS_Tankhah_User_Setting] FOREIGN KEY([Code_User])" & _
" REFERENCES [dbo].[User_Setting] ([Code_User]);ALTER TABLE [dbo].[HS_Tankhah] CHECK CONSTRAINT [FK_HS_Tankhah_User_Setting]", True)

            ' HS_Tankhah_Dtl has an identity key and Price_TND as int, so amounts above 2147483647
            ' cannot be stored; its header link below cascades updates and deletes.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[HS_Tankhah_Dtl](" & _
"[ID_TND] [int] IDENTITY(1,1) NOT NULL," & _
"[Code_TN] [int] NOT NULL," & _
"[Date_TND] [varchar](10) NOT NULL," & _
"[Sharh_TND] [varchar](200) NOT NULL," & _
"[Price_TND] [int] NOT NULL," & _
"[Code_H] [varchar](25) NULL," & _
"[Code_SF] [int] NULL," & _
"[Code_Pr] [smallint] NULL," & _
"[Code_Hz] [smallint] NULL," & _
"CONSTRAINT [PK_HS_Tankhah_Dtl] PRIMARY KEY CLUSTERED ([ID_TND] ASC) ON [PRIMARY]" & _
") ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[HS_Tankhah_Dtl] " & _
            " WITH CHECK ADD  " & _
            "CONSTRAINT [FK_HS_Tankhah_Dtl_HS_Tankhah] FOREIGN KEY([Code_TN])" & _
            "REFERENCES [dbo].[HS_Tankhah] ([Code_TN]) ON UPDATE CASCADE ON DELETE CASCADE; ALTER TABLE [dbo].[HS_Tankhah_Dtl] CHECK CONSTRAINT [FK_HS_Tankhah_Dtl_HS_Tankhah]", True)

        End If

        If Update_Date < "1391/07/25" Then
            ' Every detail row of an A_Faktor with Noe_F 21 gets Noe_FF -1; since A_Mojody sums
            ' Num_F * Noe_FF, a line of 5 units then counts as -5. CStr(21) only places the
            ' constant into the SQL as the text "21".
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Faktor_DTL Set Noe_FF = -1 Where Code_F in (Select Code_F From A_Faktor Where Noe_F = " & CStr(21) & ")", True)

        End If

        If Update_Date < "1391/09/01" Then
            ' IS_Person is added and zeroed, and Code_H_K and Code_H_F in A_Setting become
            ' nullable, so those account columns may now be left empty.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add IS_Person bit", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting Set IS_Person = 0", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Alter Column Code_H_K Varchar(25) Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Alter Column Code_H_F Varchar(25) Null", True)

            ' A_T_Person has an int key that inserts must supply and two optional account pairs, K
            ' and F; the four constraints that follow check each against H_Hesab or H_Sarfasl,
            ' with statements separated only by spaces.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[A_T_Person](" & _
            "[Code_AP] [Int] NOT NULL," & _
            "[Name_AP] [varchar](50) NOT NULL," & _
            vbTab & "[Code_H_K] [varchar](25) NULL," & _
            vbTab & "[Code_SF_K] [int] NULL," & _
            vbTab & "[Code_H_F] [varchar](25) NULL," & _
            vbTab & "[Code_SF_F] [int] NULL,BGN Tinyint Not Null," & _
            " CONSTRAINT [PK_A_T_Person] PRIMARY KEY CLUSTERED " & _
            "([Code_AP] ASC)" & _
            " ON [PRIMARY]) ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_T_Person]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Person_H_Hesab] FOREIGN KEY([Code_H_K])" & _
            "REFERENCES [dbo].[H_Hesab] ([Code_H]) ALTER TABLE [dbo].[A_T_Person] CHECK CONSTRAINT [FK_A_T_Person_H_Hesab]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_T_Person]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Person_H_Hesab1] FOREIGN KEY([Code_H_F])" & _
            "REFERENCES [dbo].[H_Hesab] ([Code_H]) ALTER TABLE [dbo].[A_T_Person] CHECK CONSTRAINT [FK_A_T_Person_H_Hesab1]", True)


            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_T_Person]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Person_H_Sarfasl] FOREIGN KEY([Code_SF_K])" & _
            " REFERENCES [dbo].[H_Sarfasl] ([Code_SF]) ALTER TABLE [dbo].[A_T_Person] CHECK CONSTRAINT [FK_A_T_Person_H_Sarfasl]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_T_Person]  WITH CHECK ADD  CONSTRAINT [FK_A_T_Person_H_Sarfasl1] FOREIGN KEY([Code_SF_F])" & _
            " REFERENCES [dbo].[H_Sarfasl] ([Code_SF]) ALTER TABLE [dbo].[A_T_Person] CHECK CONSTRAINT [FK_A_T_Person_H_Sarfasl1]", True)

            ' A_Faktor.Code_AP is nullable, so an invoice need not name an A_T_Person row, but any
            ' value given must exist there.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Add Code_AP Int", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Faktor]  WITH CHECK ADD  CONSTRAINT [FK_A_Faktor_A_T_Person] FOREIGN KEY([Code_AP])" & _
            "REFERENCES [dbo].[A_T_Person] ([Code_AP]) ALTER TABLE [dbo].[A_Faktor] CHECK CONSTRAINT [FK_A_Faktor_A_T_Person]", True)

            ' Price_Pish follows the add nullable, fill with 0, tighten to NOT NULL order, because
            ' a NOT NULL column without a default cannot be added to a table that has rows.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Kala Add Price_Pish int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_T_Kala Set Price_Pish = 0", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Kala Alter Column Price_Pish int Not Null", True)

        End If
        If Update_Date < "1391/09/06" Then
            ' Noe_Price starts at 0 on every A_Setting row and stays nullable.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting Add Noe_Price tinyint", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Setting Set Noe_Price = 0", True)
        End If

        If Update_Date < "1391/09/09" Then
            ' Moves Code_AN from A_Faktor to its detail rows: the new column is added nullable,
            ' copied from each line's header by a correlated subquery, then made NOT NULL. That
            ' last step stops if any detail row's header is missing or has no Code_AN, because the
            ' subquery then yields NULL.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Add Code_AN Int Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update A_Faktor_DTL Set Code_AN =(Select Code_AN From A_Faktor Where A_Faktor.Code_F=A_Faktor_DTL.Code_F) ", True)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Alter Column Code_AN Int Not Null", True)

            ' The detail rows get their own checked link to A_T_Anbar before the header's link is
            ' removed.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_Faktor_DTL WITH CHECK ADD " & _
            " CONSTRAINT [FK_A_Faktor_DTL_A_T_Anbar] FOREIGN KEY([Code_AN])" & _
            "REFERENCES [dbo].[A_T_Anbar] ([Code_AN]) ALTER TABLE A_Faktor_DTL CHECK CONSTRAINT [FK_A_Faktor_DTL_A_T_Anbar]", True)

            ' The header's foreign key and the index IX_A_Faktor are removed before the column is
            ' dropped, since SQL Server will not drop a column that a constraint or index still
            ' depends on.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Drop CONSTRAINT FK_A_Faktor_A_T_Anbar", True)
            E_Data.Sql_Command(Frm_ST_Load, "DROP INDEX IX_A_Faktor ON dbo.A_Faktor", True)

            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Drop Column Code_AN", True)
            ' Once A_Faktor.Code_AN is gone, the V_TmpRialy of the 1390/12/20 block can no longer
            ' resolve a.Code_AN, so its replacement SQL, held in txt_V_TmpRialy on Frm_ST_Load,
            ' runs immediately after.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_V_TmpRialy.Text, True)
            ' A nonclustered index on the new A_Faktor_DTL.Code_AN, so lookups by that column need
            ' not scan the whole table.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_A_Faktor_DTL_3 ON dbo.A_Faktor_DTL(Code_AN)" & _
                                            " WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]", True)

        End If

        If Update_Date < "1391/09/11" Then
            ' A_Groh exposes every column of A_T_Groh under a second name; because it uses SELECT
            ' *, columns added to A_T_Groh later are not picked up until the view is refreshed.
            E_Data.Sql_Command(Frm_ST_Load, "Create View A_Groh As Select * from A_T_Groh", True)

        End If
        If Update_Date < "1391/09/15" Then
            ' Delete_All_Data now also empties A_Rialy, SMS_Recive, SMS_Send, User_Opr and the
            ' HS_Tankhah pair, with HS_Tankhah_Dtl before HS_Tankhah; the rest matches the
            ' 1391/01/10 version.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Procedure [dbo].[Delete_All_Data] " & _
                                               " As Update HS_SSanad Set Code_FA = null,Code_KS = null ,ID_SH = null ,ID_Mach = null" & _
                                               " Update K_Sanad Set Code_Check = null,Code_KN = null,Code_VR  = null,Code_VC = Null ,Code_PS =NULL,Code_HB =NULL ,Code_KI = Null" & _
                                               " Delete From HS_Mach" & vbTab & "Delete From HS_Sanad  Delete From K_Poshtiban" & vbTab & "Delete From K_Check_S" & vbTab & "Delete From K_Naghd" & vbTab & "Delete From K_V_Check" & _
                                                vbTab & "Delete From K_Variz" & vbTab & "Delete From K_Internet Delete From K_Sanad" & vbTab & "Delete From K_SSanad" & vbTab & "Delete From A_Vizit" & vbTab & "Delete From A_Tolid_DTL" & _
                                                 vbTab & "Delete From A_Tolid" & vbTab & "Delete From A_Hazine" & vbTab & "Delete From A_Faktor_DTL" & vbTab & "Delete From A_Faktor Delete From A_Tabdil_DTL " & _
                                                 " Delete From A_Tabdil Delete From K_Daste Delete From KH_Khadamat Delete From A_Rialy Delete From SMS_Recive " & _
                                                 "Delete From SMS_Send Delete From User_Opr Delete From HS_Tankhah_Dtl Delete From HS_Tankhah ", True)
            ' Delete_All_Hesab now adds A_T_Person, A_T_Anbar, A_T_Groh, SMS_I_Panel,
            ' User_Save_Report and User_ShortCut, and moves H_Sarfasl after H_Hesab at the end;
            ' A_T_Person is emptied before both, since its foreign keys point at them.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Procedure [dbo].[Delete_All_Hesab] " & _
                               " As Delete From H_Sarfasl_H" & _
                               " Delete from KH_T_DTL" & _
                               " Delete From K_Sandogh" & _
                                vbTab & "Delete From K_Daste" & _
                                vbTab & "Delete From K_HBank" & _
                               vbTab & "Delete From A_T_Vizitor" & _
                                   vbTab & "Delete From H_Project " & _
                                   vbTab & "Delete From H_Hazineh" & _
                                   vbTab & "Delete From A_Setting" & _
                                   vbTab & "Delete From A_T_Hazine" & _
                                   vbTab & "Delete From A_Vahed_K " & _
                                   vbTab & "Delete From A_T_Kala" & _
                                   vbTab & "Delete From A_T_Hesab " & _
                                   "Delete From A_T_Person Delete From A_T_Anbar Delete From A_T_Groh Delete From SMS_I_Panel Delete From User_Save_Report Delete From User_ShortCut " & _
                                   "Delete From H_Hesab Delete From H_Sarfasl", True)

        End If

        If Update_Date < "1391/10/01" Then
            ' Server_Email has a smallint key that inserts must supply and one User_Setting link;
            ' the constraint below cascades updates and deletes, so deleting a user deletes that
            ' user's rows here.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Server_Email](" & _
"[ID_S_Email] [smallint] NOT NULL," & _
vbTab & "[Email_Add] [varchar](50) NOT NULL," & _
vbTab & "[Email_Server] [varchar](50) NOT NULL," & _
vbTab & "[Email_Port] [smallint] NOT NULL," & _
vbTab & "[Email_SSL] [tinyint] NOT NULL," & _
vbTab & "[Email_User] [varchar](50) NOT NULL," & _
vbTab & "[Email_Pass] [varchar](50) NULL," & _
vbTab & "[Code_User] [int] NOT NULL," & _
vbTab & "[Email_Server_pop3] [varchar](50) NULL," & _
vbTab & "[Email_Port_pop3] [smallint] NULL," & _
" CONSTRAINT [PK_Server_Email] PRIMARY KEY CLUSTERED ([ID_S_Email] ASC)" & _
" ON [PRIMARY]) ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[Server_Email]  WITH CHECK ADD  CONSTRAINT [FK_Server_Email_User_Setting] FOREIGN KEY([Code_User])" & _
" REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE ON DELETE CASCADE" & _
" ALTER TABLE [dbo].[Server_Email] CHECK CONSTRAINT [FK_Server_Email_User_Setting]", True)
            ' One ALTER adds five defaults at once, letting inserts omit Email_Add, Email_Server,
            ' Email_Port, Email_SSL and Email_User.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[Server_Email] ADD  CONSTRAINT [DF_Server_Email_Email_Add]  DEFAULT ('') " & _
            "FOR [Email_Add], CONSTRAINT [DF_Server_Email_Email_Server]  DEFAULT ('') FOR [Email_Server], CONSTRAINT [DF_Server_Email_Email_Port]  DEFAULT ((0)) FOR [Email_Port]" & _
            ", CONSTRAINT [DF_Server_Email_Email_SSL]  DEFAULT ((0)) FOR [Email_SSL], CONSTRAINT [DF_Server_Email_Email_User]  DEFAULT ('') FOR [Email_User]", True)
            ' Email_Recive keys rows by the identity Code_Mail and keeps Body_Mail as text placed
            ' by TEXTIMAGE_ON [PRIMARY]; the next statement adds defaults for From_Mail, Is_Atach,
            ' Name_Mail and Mail_Copy.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Email_Recive](" & _
"[Code_Mail] [int] IDENTITY(1,1) NOT NULL," & _
vbTab & "[UniquID_Mail] [varchar](70) NOT NULL," & _
vbTab & "[Date_Mail] [varchar](10) NOT NULL," & _
vbTab & "[Time_Mail] [smalldatetime] NOT NULL," & _
vbTab & "[Size_Mail] [int] NOT NULL," & _
vbTab & "[From_Mail] [varchar](100) NOT NULL," & _
vbTab & "[Subject_Mail] [varchar](250) NOT NULL," & _
vbTab & "[To_Mail] [varchar](100) NOT NULL," & _
"[Body_Mail] [text] NULL," & _
vbTab & "[Code_User] [int] NULL," & _
"[Code_Sender] [int] NULL," & _
"[Is_Atach] [bit] NOT NULL," & _
vbTab & "[Name_Mail] [varchar](50) NULL," & _
vbTab & "[Mail_Copy] [varchar](50) NOT NULL," & _
" CONSTRAINT [PK_Email_Recive] PRIMARY KEY CLUSTERED ([Code_Mail] ASC)" & _
"ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[Email_Recive] ADD  CONSTRAINT [DF_Email_Recive_From_Mail]  DEFAULT ('') FOR [From_Mail], CONSTRAINT [DF_Email_Recive_Is_Atach]  DEFAULT ((0)) FOR [Is_Atach], CONSTRAINT [DF_Email_Recive_Name_Mail]  DEFAULT ('') FOR [Name_Mail]" & _
", CONSTRAINT [DF_Email_Recive_Mail_Copy]  DEFAULT ('') FOR [Mail_Copy]", True)
            ' Email_Send and, after it, Email_Spam are created with identity columns but no
            ' primary key or foreign keys.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Email_Send](" & _
"[Code_Mail] [int] IDENTITY(1,1) NOT NULL," & _
"[Date_Mail] [varchar](10) NOT NULL," & _
vbTab & "[Time_Mail] [smalldatetime] NOT NULL," & _
"[Size_Mail] [int] NOT NULL," & _
vbTab & "[From_Mail] [varchar](100) NOT NULL," & _
"[Subject_Mail] [varchar](250) NOT NULL," & _
vbTab & "[To_Mail] [varchar](100) NOT NULL," & _
vbTab & "[Body_Mail] [text] NULL," & _
"[Code_User] [int] NULL," & _
vbTab & "[Code_Sender] [int] NULL," & _
vbTab & "[Is_Atach] [bit] NOT NULL" & _
") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[Email_Spam](" & _
"[Code_SPAM] [int] IDENTITY(1,1) NOT NULL," & _
"[IS_SPAM] [tinyint] NOT NULL," & _
"[From_Spam] [varchar](50) NULL," & _
"[UniquID_SPAM] [varchar](70) NOT NULL" & _
") ON [PRIMARY]", True)
            ' User_Email has the same email columns as Server_Email plus Noe_Email and Email_Read,
            ' an identity key, and a User_Setting link that cascades deletes.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE [dbo].[User_Email](" & _
"[ID_U_Email] [smallint] IDENTITY(1,1) NOT NULL," & _
"[Code_User] [int] NOT NULL," & _
vbTab & "[Noe_Email] [tinyint] NOT NULL," & _
vbTab & "[Email_Add] [varchar](50) NOT NULL," & _
vbTab & "[Email_Server] [varchar](50) NOT NULL," & _
vbTab & "[Email_Port] [smallint] NOT NULL," & _
vbTab & "[Email_SSL] [tinyint] NOT NULL," & _
vbTab & "[Email_User] [varchar](50) NOT NULL," & _
vbTab & "[Email_Pass] [varchar](50) NULL," & _
vbTab & "[Email_Read] [tinyint] NOT NULL," & _
vbTab & "[Email_Server_pop3] [varchar](50) NULL," & _
vbTab & "[Email_Port_pop3] [smallint] NULL," & _
" CONSTRAINT [PK_User_Email] PRIMARY KEY CLUSTERED ([ID_U_Email] ASC)" & _
" ON [PRIMARY]) ON [PRIMARY]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[User_Email]  WITH CHECK ADD  CONSTRAINT [FK_User_Email_User_Setting] FOREIGN KEY([Code_User])" & _
" REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE ON DELETE CASCADE" & _
" ALTER TABLE [dbo].[User_Email] CHECK CONSTRAINT [FK_User_Email_User_Setting]", True)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[User_Email] ADD  CONSTRAINT [DF_User_Email_Noe_Email]  DEFAULT ((0)) FOR [Noe_Email],CONSTRAINT [DF_User_Email_Email_Add]  DEFAULT ('') FOR [Email_Add], CONSTRAINT [DF_User_Email_Email_Server]  DEFAULT ('') FOR [Email_Server]" & _
", CONSTRAINT [DF_User_Email_Email_Port]  DEFAULT ((0)) FOR [Email_Port], CONSTRAINT [DF_User_Email_Email_SSL]  DEFAULT ((0)) FOR [Email_SSL], CONSTRAINT [DF_User_Email_Email_User]  DEFAULT ('') FOR [Email_User], CONSTRAINT [DF_User_Email_Email_Read]  DEFAULT ((0)) FOR [Email_Read]", True)

            ' Get_Name_User returns Name_User for a Code_User, or NULL when no user has that code,
            ' because @Ret is never initialised.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[Get_Name_User] " & _
                                    "(@Code_User int) " & _
                                    " RETURNS varchar(50) AS " & _
                                    "BEGIN Declare @Ret varchar(50)" & _
                                    "Select @Ret = Name_User From User_Setting Where Code_User = @Code_User" & _
                                    " Return (@Ret) " & _
                                    "END", True)
        End If
        If Update_Date < "1391/11/07" Then
            ' A_Noe_F is redefined with the same labels plus code 31; ALTER FUNCTION keeps the
            ' function's existing permissions in place.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER FUNCTION dbo.A_Noe_F(@Noe tinyint) " & _
                                       "RETURNS Varchar(25) as " & _
                                        "Begin Declare @Name_Noe varchar(25)" & _
                                        " if @Noe = 11 Begin Set @Name_Noe = 'فاكتور خريد' end " & _
                                        " if @Noe = 12 Begin Set @Name_Noe = 'برگشت از خريد' end " & _
                                        vbTab & "if @Noe = 20 Begin Set @Name_Noe = 'پيش فاكتور' end " & _
                                        vbTab & "if @Noe = 21 Begin Set @Name_Noe = 'فاكتور فروش' end " & _
                                        vbTab & "if @Noe = 22 Begin Set @Name_Noe = 'برگشت از فروش' end " & _
                                        vbTab & "if @Noe = 30 Begin Set @Name_Noe = 'توليد' end " & _
                                        vbTab & "if @Noe = 40 Begin Set @Name_Noe = 'انتقال بين انبار' end " & _
                                        "if @Noe = 31 Begin Set @Name_Noe = 'توليد جزء' end " & _
                                        "Return @Name_Noe " & _
                                        "End", True)
            ' A_MinRate keeps the same weighted average and date rule but now returns money rather
            ' than real, so the rounded value is held exactly instead of as a floating-point
            ' approximation; the 1150 example still applies.
            E_Data.Sql_Command(Frm_ST_Load, " ALTER FUNCTION [dbo].[A_MinRate]" & _
    "(@Code_K Int,@Code_AN Int,@Date_ varchar(10))" & _
    " RETURNS Money AS   " & _
    "BEGIN   Declare @MJ money" & _
    " Set @MJ = (Select round(Sum(Price * Num_F)/SUM (Num_F),0) " & _
    " From V_TmpRialy Where Code_AN = @Code_AN AND " & _
    "Code_K = @Code_K   And Date_ < @Date_  and ((Noe = 11 and Kind = 'F') or " & _
    "(Noe= 30 and Kind in('TM','TZ')))) " & _
    " Set @MJ = isnull(@MJ,0)" & _
    " Return @MJ" & _
    " END", True)
        End If

        If Update_Date < "1391/12/12" Then

        End If
        If Update_Date < "1391/12/13" Then
            ' Email is added nullable and set to '' on every existing H_Sarfasl row; it is not
            ' made NOT NULL, so new rows may still hold NULL.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Sarfasl Add Email varchar(100) Null", True)
            E_Data.Sql_Command(Frm_ST_Load, "Update H_Sarfasl Set Email=''", True)

        End If
        ' The returned stamp equals the date of the last block, so passing it back as Update_Date
        ' makes every test above false and nothing runs again.
        Return "1391/12/13"
    End Function

End Module
