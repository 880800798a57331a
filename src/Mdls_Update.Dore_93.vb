' Brings an existing database schema forward to the level marked "1395/01/10" by running a series
' of dated SQL steps through E_Data.Sql_Command, each with Frm_ST_Load as the form argument.
' Update_Date is the level the database already has. Only the blocks whose threshold is later than
' it run, top to bottom, so the steps always apply in date order. Some steps send literal SQL;
' others send scripts held in the Text of controls on Frm_ST_Load. The function returns the new
' level for the caller to keep.
Partial Module Mdls_Update


    Public Function Mdl_Setting_Update_Dore_93(ByVal Update_Date As String, ByVal cCode_Dore As String) As String

        ' The dates are compared as plain strings, which works because every threshold has the
        ' fixed yyyy/mm/dd shape. For example, "1393/02/27" < "1393/03/27" is decided at the month
        ' digits, 2 against 3. The test is strict: a database stamped exactly "1393/01/15" skips
        ' this block and runs every later one.
        If Update_Date < "1393/01/15" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_V_TmpRialy.Text)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor Add Code_HF Int")
        End If
        If Update_Date < "1393/01/17" Then
        End If
        ' Changing Sharh to Not Null fails in SQL Server if any existing row still holds a null
        ' there.
        If Update_Date < "1393/02/17" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_SSanad Alter Column Sharh Varchar(250) Not Null ")

        End If
        If Update_Date < "1393/02/27" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Conver_HS.Text)
        End If
        If Update_Date < "1393/03/27" Then
            ' The function returns one more than the largest Code_K in A_T_Kala, so a table whose
            ' highest code is 41 yields 42. On an empty table, isNull turns the null Max into 0,
            ' so the result is 1.
            E_Data.Sql_Command(Frm_ST_Load, "Create FUNCTION [dbo].[Max_Kala](@Code_Groh int)" & _
                               " RETURNS  int AS" & _
                               " BEGIN DECLARE @Code_K int" & _
                               " Select @Code_K=isNull(Max(Code_K),0)+1 From A_T_Kala" & _
                               " RETURN(@Code_K) END")
        End If


        If Update_Date < "1393/03/31" Then

            ' The primary key is added by the next command, so this table must exist before that
            ' constraint statement runs.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE dbo.S_Costume_MSH(" & _
                               "ID_SCM smallint NOT NULL," & _
                               "Name_Table varchar(50) NOT NULL," & _
                               "SQL_Column varchar(MAX) NOT NULL) " & _
                               " ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.S_Costume_MSH ADD CONSTRAINT " & _
                               "PK_S_Costume_MSH PRIMARY KEY CLUSTERED " & _
                               "(" & _
                               "ID_SCM" & _
                               ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        End If

        If Update_Date < "1393/04/28" Then
            ' The column is added as nullable, existing rows are filled with 100, and only then is
            ' it made Not Null. Adding it as Not Null with no default would fail on a table that
            ' already has rows. The same three steps repeat for A_T_Kala.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Person Add Code_User int Null")

            E_Data.Sql_Command(Frm_ST_Load, "Update A_T_Person Set Code_User = 100 Where Code_User is null")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Person Alter Column Code_User int Not Null")


            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Kala Add Code_User int Null")
            E_Data.Sql_Command(Frm_ST_Load, "Update A_T_Kala Set Code_User = 100 Where Code_User is null")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_T_Kala Alter Column Code_User int Not Null")
        End If

        If Update_Date < "1393/05/15" Then

            ' The view joins each H_Sarfasl row to its Raste and Groh rows by ID. Name_Kamel joins
            ' the two name parts with a space.
            E_Data.Sql_Command(Frm_ST_Load, "Create View V_SMS_Sarfasl as " & _
                                   "Select Code_SF,Name_SF,LName_SF+ ' ' + Fame_SF as Name_Kamel,LName_SF,Fame_SF,Company_SF,Tel_SF,Tel2_SF,Fax_SF,Add_1_SF,Add_2_SF,Name_H_SFG,Name_H_SFR,SF_SMS_Noe,Serial_SF,Post_SF,Sabt_SF,Meli_SF from H_Sarfasl inner join H_Sarfasl_Raste " & _
                                   "On H_Sarfasl.ID_H_SFR = H_Sarfasl_Raste.ID_H_SFR inner join H_Sarfasl_Groh On H_Sarfasl.ID_H_SFG = H_Sarfasl_Groh.ID_H_SFG ")

        End If

        If Update_Date < "1393/07/02" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_SSanad Add Code_ZHS int Null,Date_ZHS varchar(10) Null,SN_ZHS varchar(15) Null")


        End If

        If Update_Date < "1393/08/02" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Add Fild1 varchar(20) COLLATE Arabic_CI_AS ,Fild2 varchar(20) COLLATE Arabic_CI_AS")
        End If
        If Update_Date < "1393/08/03" Then
            ' The foreign key is dropped and then recreated with ON DELETE CASCADE. After this,
            ' deleting an A_Faktor row also deletes its A_Vizit rows.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Vizit]  " & _
                                            " Drop CONSTRAINT [FK_A_Vizit_A_Faktor] ")
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE [dbo].[A_Vizit] " & _
                                              " WITH CHECK ADD  CONSTRAINT [FK_A_Vizit_A_Faktor] FOREIGN KEY([Code_F])" & _
                                              " REFERENCES [dbo].[A_Faktor] ([Code_F]) ON Delete CASCADE" & _
                                            " ALTER TABLE [dbo].[A_Vizit] CHECK CONSTRAINT [FK_A_Vizit_A_Faktor]")


        End If



        If Update_Date < "1393/08/22" Then
            ' Because of the default, existing rows receive 0 when the Not Null column is added,
            ' so the ALTER succeeds on a filled table.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Faktor_DTL Add Takhfif_P Smallmoney Not Null default(0)")


        End If

        If Update_Date < "1393/09/03" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table Setting Add xServer varchar(200) not null default('') ")


        End If


        If Update_Date < "1393/12/06" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List_TB.Text)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_MinRate_Forosh_TB.Text)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_Mojody_List.Text)

        End If


        If Update_Date < "1393/12/10" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter TABLE Email_Send Alter column To_Mail varchar(max) NOT NULL")
        End If


        If Update_Date < "1393/12/25" Then
            ' CREATE FUNCTION fails if the name already exists, so the old definition is dropped
            ' first.
            E_Data.Sql_Command(Frm_ST_Load, "DROP FUNCTION [dbo].[FindSmsNumber]")
            ' If a nonzero @Code is given, the lookup is by Code_SF and @Mb is ignored. Otherwise
            ' a non-empty @Mb is matched against Mobile_SF. With neither, the returned table is
            ' empty.
            E_Data.Sql_Command(Frm_ST_Load, "Create Function [dbo].[FindSmsNumber](@Code int,@Mb  Varchar(50))" & _
                               " Returns @W Table (CodeSms int,Onvan varchar(50),NameSms varchar(50),Mb varchar(50)) " & _
                               " As" & _
                               " Begin" & _
                               "" & _
                               " if Isnull(@Code,0) <> 0 " & _
                               vbTab & "insert into @w  (CodeSms,Onvan,NameSms,Mb)" & _
                               vbTab & "Select Code_SF,SF_SMS_Name,LName_SF + ' ' + Fame_SF,Mobile_Sf From H_Sarfasl Where Code_SF = @Code " & _
                               "else if Isnull(@Mb,'') <> ''" & _
                               vbTab & "insert into @w  (CodeSms,Onvan,NameSms,Mb)" & _
                               vbTab & "Select Code_SF,SF_SMS_Name,LName_SF + ' ' + Fame_SF,Mobile_Sf From H_Sarfasl Where Mobile_SF = @Mb" & _
                               " Return" & _
                               " End")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Rialy.Text)
            ' Each Del_Filde call runs right before the script for the same name is sent again
            ' from its text control.
            E_Data.Sql_Command(Frm_ST_Load, "dbo.Del_Filde SP_Conver_Hesab")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Conver_Hesab.Text)
            E_Data.Sql_Command(Frm_ST_Load, "dbo.Del_Filde A_MinRate_Forosh")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txtMinRate_Forosh_New.Text)

            E_Data.Sql_Command(Frm_ST_Load, "dbo.Del_Filde A_Mojody")
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_A_Mojody.Text)


        End If

        If Update_Date < "1394/10/01" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table HS_Setting Add IS_Barge Tinyint Not Null Default(1) ")
        End If

        If Update_Date < "1394/10/15" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Alter Column Code_SF_SMJ int null")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Alter Column Code_SF_SAD int null")
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sandogh Alter Column Code_SF_SEN int null")
        End If

        If Update_Date < "1394/10/16" Then
            ' The key on Code_KD is replaced with one that cascades both updates and deletes from
            ' K_Daste into K_Check_S.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.K_Check_S DROP" & _
                     " CONSTRAINT FK_K_Check_S_K_Check_S" & _
                     " ALTER TABLE dbo.K_Check_S ADD CONSTRAINT" & _
                     " FK_K_Check_S_K_Check_S FOREIGN KEY" & _
                     "(" & _
                     "Code_KD" & _
                     ") REFERENCES dbo.K_Daste" & _
                     "(" & _
                     "Code_KD" & _
                     ") ON UPDATE  CASCADE " & _
                     "ON DELETE  CASCADE " & _
                     " ALTER TABLE dbo.K_Check_S SET (LOCK_ESCALATION = TABLE)")
        End If


        If Update_Date < "1394/10/19" Then
            ' The Not Null defaults fill existing H_Sarfasl rows with '' and 0.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table H_Sarfasl Add Bank_SF varchar(50) Not Null Default(''),Price_Etebar int Not Null Default (0)")
        End If


        If Update_Date < "1395/01/10" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table A_Setting add Noe_Sanad_Faktor Tinyint Not Null Default(0)")



        End If

        ' This return value equals the newest threshold above. Passing it back in as Update_Date
        ' makes every comparison false, so no step runs again.
        Return "1395/01/10"
    End Function
End Module
